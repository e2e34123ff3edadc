' Splash-style start form: the tims timer fires once to start tim, which then fades the form by
' one percent opacity per tick and closes it when fully transparent.
Namespace MEX
Public Class frmStart
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub tim_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tim.Tick
        Me.Opacity = Me.Opacity - 0.01
        If (Me.Opacity = 0) Then
            Me.Close()
        End If

    End Sub

    Private Sub tims_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tims.Tick
        Me.tim.Enabled = True
        ' Turning tims off makes the hand-off run only once, so the fade starts a single time.
        Me.tims.Enabled = False
    End Sub
End Class
End Namespace
