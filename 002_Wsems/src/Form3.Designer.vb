<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form3
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel6 As Panel
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Label63 As Label
    Friend WithEvents TextBox_I8 As TextBox
    Friend WithEvents TextBox_I7 As TextBox
    Friend WithEvents TextBox_I6 As TextBox
    Friend WithEvents TextBox_I5 As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents TextBox_I4 As TextBox
    Friend WithEvents TextBox_I1 As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents TextBox_I3 As TextBox
    Friend WithEvents TextBox_I2 As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents Label60 As Label
    Friend WithEvents Label59 As Label
    Friend WithEvents Label57 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Label75 As Label
    Friend WithEvents Label74 As Label
    Friend WithEvents Label73 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Button_Return As Button
    Friend WithEvents Save As Button
    Friend WithEvents Run As Button
    Friend WithEvents Label17 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents Label16 As Label
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Label72 As Label
    Friend WithEvents Label71 As Label
    Friend WithEvents Label70 As Label
    Friend WithEvents Label69 As Label
    Friend WithEvents Label68 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents TextBox_G3 As TextBox
    Friend WithEvents TextBox_G2 As TextBox
    Friend WithEvents TextBox_G1 As TextBox
    Friend WithEvents ListBox_G4 As ListBox
    Friend WithEvents Label115 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label114 As Label
    Friend WithEvents Panel13 As Panel
    Friend WithEvents RadioButton_yz As RadioButton
    Friend WithEvents RadioButton_xz As RadioButton
    Friend WithEvents Transfer As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Serial As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents NumericUpDown_B1 As NumericUpDown
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents NumericUpDown_G5 As NumericUpDown
    Friend WithEvents Label6 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents Label9 As Label
    Friend WithEvents TextBox_I6a As TextBox
    Friend WithEvents TextBox_I5a As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label_1 As Label
    Friend WithEvents Label_2 As Label
    Friend WithEvents ListBox_G6 As ListBox
    Friend WithEvents Label51 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
End Class
