''' <summary>
''' Fades a splash form in, holds it, then fades it out, as timer ticks move a shared opacity value
''' through phases picked by two shared flags. Load resets that state, fills the name and version
''' labels, then pumps messages until stop_close is set, either by the tick handler when the fade
''' ends or by a click.
''' </summary>
Public Class frmSplashTrans
    Public Shared opacityRate As Double = 0
    Public Shared maximizeRate As Boolean = True
    Public Shared minimizeRate As Boolean = False
    Dim stop_close As Boolean = False

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Opacity = 0
            frmSplashTrans.opacityRate = 0
            frmSplashTrans.maximizeRate = True
            frmSplashTrans.minimizeRate = False

            Me.Visible = True

            If App.Info.Title <> "" Then
                Me.lblname.Text = App.Info.Title
            Else
                Me.lblname.Text = System.IO.Path.GetFileNameWithoutExtension(App.Info.AssemblyName)
            End If
            ' The label's existing text serves as the format string, with the version filling its
            ' placeholder.
            Me.lblVersion.Text = System.String.Format(lblVersion.Text, App.Info.Version.ToString)

            ' Load does not return while this loops; DoEvents lets timer ticks and clicks run
            ' meanwhile.
            Do
                Application.DoEvents()
            Loop While stop_close = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TimerSplash_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSplash.Tick
        'The document has been created and wants to close the splash 
        Try
            If stop_close = True Then
                TimerSplash.Enabled = False
                Me.Close()
            End If

            ' Checked before the flags: once fade-in reaches 1, the value counts up 1 per tick as
            ' a hold (1, 2 … 20), then drops to 0.99 so the next tick enters the fade-out branch.
            If frmSplashTrans.opacityRate >= 1 Then
                frmSplashTrans.opacityRate += 1
                If frmSplashTrans.opacityRate >= 20 Then
                    frmSplashTrans.opacityRate = 0.99
                    Me.Opacity = frmSplashTrans.opacityRate
                End If
            ElseIf frmSplashTrans.maximizeRate = True Then
                ' At 0.025 per tick, full opacity takes about 40 ticks.
                frmSplashTrans.opacityRate += 0.025
                Me.Opacity = frmSplashTrans.opacityRate
                If frmSplashTrans.opacityRate >= 1 Then
                    frmSplashTrans.maximizeRate = False
                    frmSplashTrans.minimizeRate = True
                End If
            ElseIf frmSplashTrans.minimizeRate = True Then
                frmSplashTrans.opacityRate -= 0.025
                If frmSplashTrans.opacityRate < 0 Then frmSplashTrans.opacityRate = 0
                Me.Opacity = frmSplashTrans.opacityRate
                If Me.Opacity <= 0 Then
                    frmSplashTrans.minimizeRate = False
                    frmSplashTrans.maximizeRate = False
                End If
            Else
                ' Both flags false means fade-out finished; setting stop_close ends Load's loop.
                Me.TimerSplash.Stop()
                Me.TimerSplash.Enabled = False
                TimerSplash.Dispose()
                stop_close = True
            End If
        Catch ex As Exception
            Application.DoEvents()
        End Try
    End Sub


    Private Sub frmSplashTrans_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        ' A click ends Load's loop early, and the next tick closes the form.
        stop_close = True
    End Sub
End Class
