''' <summary>
''' The 4 Text Editor. Its button on frmStartup stays disabled; nothing else of it is known.
''' </summary>
Public Class frmEditor4X
    Inherits System.Windows.Forms.Form

End Class
