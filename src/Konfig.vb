' Designer-side half of a Windows form that declares its checkbox, label and text-box controls
' plus three public fields, builds the controls in the constructor, and disposes the component
' container.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Konfig
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ShowPW As System.Windows.Forms.CheckBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents PSpassword As System.Windows.Forms.TextBox
    Friend WithEvents ShowRP As System.Windows.Forms.CheckBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents RecPassword As System.Windows.Forms.TextBox
    Friend WithEvents NoPingFlag As System.Windows.Forms.CheckBox
    Friend WithEvents TANnumber As System.Windows.Forms.CheckBox

    Public mouseOffset As Point
    Public Hts As String
    Public CDRHts As String

    ''' <summary>
    ''' The controls declared above exist only after InitializeComponent runs, so any code touching
    ''' them must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only during an explicit Dispose, not from finalization,
            ' and only if it was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running this in Finally ensures the base Form still releases its resources even if
            ' disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
