''' <summary>
''' Empty main window; its layout comes entirely from InitializeComponent in the designer file.
''' </summary>
Public Class Form1

End Class
