' Shows a tree of help topics and plays or opens the video that matches the selected topic.
' Selecting a node maps its upper-cased text, through ClientConfig lookups, to a file name. In web
' mode the file streams into the embedded Shockwave player once its URL answers. Otherwise a local
' file beside the executable is opened through the shell. Failures show a notice panel that
' tmrBlank hides on its next tick.
#Region " Imports "

Imports C1    'RenleTro
Imports C7    'Smart Client / Server (C7)  
#End Region


Public Class frmVidHelp


    ''' <summary>
    ''' Expanding every node on load means each topic is visible without the user opening branches.
    ''' </summary>
    Private Sub frmVidHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.tvMain.ExpandAll()
    End Sub


    Private Sub tvMain_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvMain.AfterSelect
        ' When IsProtected(644) returns True, selecting a topic does nothing at all.
        If Not IsProtected(644) Then
            Dim file As String = ""
            Dim filepath As String = ""

            Try

                ' The local path is the executable's folder with the configured text appended by
                ' plain concatenation, so that text has to supply its own leading separator.
                filepath = Application.ExecutablePath
                filepath = System.IO.Path.GetDirectoryName(filepath)
                filepath = filepath & ClientConfig("10183")

                ' Node text is upper-cased before it is compared, so a configured topic value only
                ' matches if it is itself upper-case. The first matching case wins, and a node
                ' that matches no case leaves file empty.
                Select Case tvMain.SelectedNode.Text.ToUpper
                    Case ClientConfig("10195")
                        file = ClientConfig("10196")
                    Case ClientConfig("12179")
                        file = ClientConfig("10229")
                    Case ClientConfig("11968")
                        file = ClientConfig("10257")
                    Case ClientConfig("11979")
                        file = ClientConfig("10285")
                    Case ClientConfig("11978")
                        file = ClientConfig("10556")
                    Case ClientConfig("11967")
                        file = ClientConfig("10733")
                    Case ClientConfig("12187")
                        file = ClientConfig("13643")
                    Case ClientConfig("12188")
                        file = ClientConfig("13667")
                    Case ClientConfig("12180")
                        file = ClientConfig("13589")
                    Case ClientConfig("12181")
                        file = ClientConfig("13830")
                    Case ClientConfig("12182")
                        file = ClientConfig("13856")
                    Case ClientConfig("12189")
                        file = ClientConfig("14154")
                    Case ClientConfig("11958")
                        file = ClientConfig("14299")
                    Case ClientConfig("12330")
                        file = ClientConfig("13246")
                    Case ClientConfig("12331")
                        file = ClientConfig("14150")
                    Case ClientConfig("12332")
                        file = ClientConfig("14118")
                    Case ClientConfig("12333")
                        file = ClientConfig("14080")

                End Select

                ' Web mode discards the local path and builds the address from a configured base
                ' plus file plus a configured suffix.
                If Me.rbWeb.Checked Then
                    filepath = ClientConfig("10306")
                    If file <> "" Then
                        file += ClientConfig("10317")
                        ' The current movie is stopped before the new address is probed, so
                        ' nothing keeps playing if the probe fails.
                        If ShockWavePlayer.IsPlaying Then
                            ShockWavePlayer.StopPlay()
                        End If
                        If Me.URLExists(filepath & file) Then
                            ShockWavePlayer.Movie = filepath & file
                            ShockWavePlayer.Play()
                        Else
                            ' The message carries the full URL that was tried; tmrBlank later
                            ' hides the panel.
                            Me.lblNotFound.Text = ClientConfig("10485") & filepath & file
                            Me.pnlNotFound.Visible = True
                            Me.tmrBlank.Enabled = True
                        End If
                    Else
                        Me.lblNotFound.Text = ClientConfig("10506")
                        Me.pnlNotFound.Visible = True
                        Me.tmrBlank.Enabled = True
                    End If
                Else
                    ' In local mode an unmatched topic is ignored silently, unlike web mode.
                    If file <> "" Then
                        If System.IO.File.Exists(filepath & file) Then
                            Process.Start(filepath & file)
                        Else
                            MsgBox(ClientConfig("10514") & file)
                        End If
                    End If
                End If

            Catch ex As Exception
                ' This also catches a malformed address, because URLExists builds its Uri outside
                ' its own Try.
                MsgBox(ex.Message)
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Sends a full request and treats any exception from GetResponse, including an HTTP error
    ''' status, as a missing URL.
    ''' </summary>
    Private Function URLExists(ByVal URL As String) As Boolean
        Dim webReq As System.Net.WebRequest
        Dim webRes As System.Net.WebResponse

        Dim sURL As New System.Uri(URL)

        webReq = System.Net.WebRequest.Create(sURL)

        Try
            webRes = webReq.GetResponse
            webRes.Close()
            webReq = Nothing
            Return True
        Catch ex As Exception
            webReq = Nothing
            Return False
        End Try
    End Function


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        ' StopPlay is only called while a movie is playing.
        If ShockWavePlayer.IsPlaying Then
            ShockWavePlayer.StopPlay()
        End If
    End Sub

    Private Sub tmrBlank_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrBlank.Tick
        ' The timer disables itself on its first tick, so the notice stays up for a single
        ' interval.
        Me.tmrBlank.Enabled = False
        Me.pnlNotFound.Visible = False
    End Sub
End Class
