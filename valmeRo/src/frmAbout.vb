''' <summary>
''' Declares the frmAbout form class with no members of its own.
''' </summary>
Public Class frmAbout


End Class
