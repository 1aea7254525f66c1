''' <summary>
''' Empty form, which nothing shows. Its layout comes entirely from InitializeComponent in the
''' designer file.
''' </summary>
Public Class Form1

End Class
