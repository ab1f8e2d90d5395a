''' <summary>
''' Asks whether to locate brewrc.exe. Functions.GetResourceEditorPath reads the answer back
''' through DialogResult: Yes opens the file dialog, No ends the program.
''' </summary>
Public Class ResourceEditor

End Class
