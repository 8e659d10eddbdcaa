''' <summary>
''' Asks for one startup item: TextBoxName is the value name, TextBoxCmdLine the command line. OK
''' and Cancel close it with their DialogResult; the caller checks the name.
''' </summary>
Public Class AddEditDialog

End Class
