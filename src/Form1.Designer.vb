<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Classdes1 As System.Windows.Forms.Label
    Friend WithEvents Race1 As System.Windows.Forms.ListBox
    Friend WithEvents Class1 As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Player1 As System.Windows.Forms.Button
    Friend WithEvents Player2 As System.Windows.Forms.Button
    Friend WithEvents Start As System.Windows.Forms.Button
    Friend WithEvents Hero1a As System.Windows.Forms.Label
    Friend WithEvents Hero1b As System.Windows.Forms.Label
    Friend WithEvents RaceDes1 As System.Windows.Forms.Label
    Friend WithEvents Enemy As System.Windows.Forms.Label
    Friend WithEvents EnRace As System.Windows.Forms.Label
    Friend WithEvents Enclass As System.Windows.Forms.Label
    Friend WithEvents Enlife As System.Windows.Forms.Label
    Friend WithEvents Life As System.Windows.Forms.Label
    Friend WithEvents Enpower As System.Windows.Forms.Label
    Friend WithEvents power As System.Windows.Forms.Label
    Friend WithEvents Feed As System.Windows.Forms.Label
    Friend WithEvents at1 As System.Windows.Forms.Button
    Friend WithEvents at2 As System.Windows.Forms.Button
    Friend WithEvents at3 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents poisoned As System.Windows.Forms.Label
    Friend WithEvents enpoisoned As System.Windows.Forms.Label
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Restart As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Heroname As System.Windows.Forms.Label
    Friend WithEvents ready2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents at4 As System.Windows.Forms.Button
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents Fireball As System.Windows.Forms.Timer
    Friend WithEvents Fireball2 As System.Windows.Forms.Timer
End Class
