Imports System.IO
Imports RenleTro.Logger
Imports RenleTro.Windows.Forms
Imports Xunit

Public Class RenleTroTests

    <Fact>
    Public Sub LoggerWritesAtOrAboveItsLevelAndUncondAlways()
        Dim tag As String = Guid.NewGuid().ToString("N")
        AppLogger.Clear()
        AppLogger.Add(New FileLogger(LogLevel.Warn))
        AppLogger.LogMsg(LogLevel.Info, "below", tag)
        AppLogger.LogMsg(LogLevel.ERR, "{0}: above {1}", "frm", tag)
        AppLogger.LogMsgUncond(LogLevel.Info, "forced", tag)
        AppLogger.Clear()
        Dim lines As List(Of String) = Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.log").SelectMany(AddressOf File.ReadAllLines).Where(Function(l) l.Contains(tag)).ToList()
        Assert.Equal(2, lines.Count)
        Assert.Matches("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d.*frm: above " & tag & "$", lines(0))
        Assert.EndsWith("forced " & tag, lines(1))
    End Sub

    <Fact>
    Public Sub BigMessageBoxReturnsTheButtonPressed()
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Text = "Sure?")
                               If f IsNot Nothing Then t.Stop() : DirectCast(f.Controls.Find("No", True)(0), Button).PerformClick()
                           End Sub
        t.Start()
        Assert.Equal(DialogResult.No, BigMessageBox.Show("Leave it blank?", "Sure?", MessageBoxButtons.YesNo, MessageBoxIcon.Warning))
    End Sub

End Class
