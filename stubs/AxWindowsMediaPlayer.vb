' Stand-in for the Windows Media Player ActiveX control, which cannot run here (no COM or
' ActiveX under Mono). It has only the members Form1 calls and keeps what Form1 hands them (the
' modes given to setMode are kept in Modes); it plays and fetches nothing.
Public Class AxWindowsMediaPlayer
    Inherits Control
    Implements ISupportInitialize

    Public Property OcxState As AxHost.State
    Public Property URL As String
    Public ReadOnly Property settings As New PlayerSettings

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

Public Class PlayerSettings
    Public ReadOnly Modes As New Dictionary(Of String, Boolean)

    Public Sub setMode(name As String, value As Boolean)
        Modes(name) = value
    End Sub
End Class
