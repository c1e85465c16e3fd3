''' <summary>
''' The button picked in AFmsg, as FormMsgBoxbuttoncode and MsgKey report it.
''' </summary>
Public Enum MFormMsgBoxbuttoncodeNames
    YesKey = 1
    NoKey = 2
    CancelKey
    ReTryKey
    Cancel4Key
End Enum
