Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Reflection

Namespace GardeNix
Partial Public NotInheritable Class frmSplash

    ' variables buat efek pelan pudar
    Public Shared opacityRate As Double = 0
    Public Shared maximizeRate As Boolean = True
    Public Shared minimizeRate As Boolean = False
    Dim bDone As Boolean

    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The fields are Shared and outlive any earlier instance, so they are reset here.
        Opacity = 0
        opacityRate = 0
        maximizeRate = True
        minimizeRate = False
        Visible = True
        If (My.Application.Info.Title <> "") Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Version.Text = System.String.Format("Version {0}", My.Application.Info.Version.ToString)
        Copyright.Text = My.Application.Info.Copyright
        ' Load does not return until bDone is set, and DoEvents lets timer ticks and clicks run
        ' meanwhile.
        Do
            Application.DoEvents()
        Loop Until bDone = True
    End Sub

    Private Sub TimerSplash_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSplash.Tick
        ' The first true case wins, so the hold check must come before minimizeRate.
        Select Case True
            Case opacityRate >= 1
                ' After fade-in, the value counts up from about 1 to 20, about 19 ticks, then
                ' drops to 0.99 to start the fade-out.
                opacityRate += 1
                If opacityRate >= 20 Then
                    opacityRate = 0.99
                    Opacity = opacityRate
                Else
                    Exit Select
                End If
            Case maximizeRate
                opacityRate += 0.025
                Opacity = opacityRate
                If opacityRate >= 1 Then
                    maximizeRate = False
                    minimizeRate = True
                Else
                    Exit Select
                End If
            Case minimizeRate
                opacityRate -= 0.025
                ' Clamped so that Opacity never goes below zero.
                If opacityRate < 0 Then opacityRate = 0
                Opacity = opacityRate
                If Opacity <= 0 Then
                    minimizeRate = False
                    maximizeRate = False
                Else
                    Exit Select
                End If
            Case Else
                ' Reached once both flags are false, after the fade-out ends.
                Me.TimerSplash.Stop()
                Me.TimerSplash.Enabled = False
                Me.TimerSplash.Dispose()
                bDone = True
                Exit Select
        End Select
    End Sub

    Private Sub frmSplash_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        ' Ends the wait in Load early.
        bDone = True
    End Sub
End Class
End Namespace
