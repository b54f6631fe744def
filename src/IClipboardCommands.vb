''' <summary>
''' Interface used for copy/paste actions
''' </summary>
Public Interface IClipboardCommands

    ''' <summary>
    ''' Members take no arguments and return nothing. The implementer decides what is copied, cut or
    ''' pasted.
    ''' </summary>
    Sub Copy()
    Sub Paste()
    Sub Cut()
End Interface
