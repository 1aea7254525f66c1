' Form partial class declaring toolbar and language-menu controls and a few working fields, with a
' Dispose override that frees the component container before the base form's own cleanup.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuLang As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuLangEN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuLangCH As System.Windows.Forms.ToolStripMenuItem

    Private TempInt As Integer = 0
    Private TempInt2 As Integer = 0

    Public CollectionNum As Integer = 1
    Private FindText As String = ""
    Public IsSaved As Boolean = True
    Public MyDiscHelper As New Global.MyDiscHelper.MyDiscHelper.DiscHelper()
    Private TempNodeText As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit Dispose call releases the container, and the check skips it when no
        ' components were ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form cleanup runs on every call, whether or not disposing is set.
        MyBase.Dispose(disposing)
    End Sub

End Class
