Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices
Imports Xunit
Imports RenvoTix

' Windows Forms state and the stand-in servers are shared: tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The start (J1, J41): the application model's main form, the settings file, and the steps of
''' frmMain's Load that run behind the licence check (the check itself refuses here and ends the
''' program, so Load is not run past it).
''' </summary>
Public Class StartTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fx As SqlServerFixture)
        fx.UseForProgram()
    End Sub

    <Fact>
    Public Sub ApplicationModelMakesTheDefaultFrmMainItsMainForm()
        Dim model As New RenvoTix.My.MyApplication()
        Station.Run(model, "OnCreateMainForm")
        Dim main = GetType(WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(model)
        Try
            Assert.Same(RenvoTix.My.MyProject.Forms.frmMain, main)
            Dim f = DirectCast(main, frmMain)
            Assert.Contains(f.pnlCheckInOut, f.Controls.Cast(Of Control)())
            Assert.Same(f.lvCheckInOut, f.pnlCheckInOut.Controls.Find("lvCheckInOut", True).Single())
        Finally
            RenvoTix.My.MyProject.Forms.frmMain = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub SettingsWrittenAreReadBackByANewStart()
        Dim zone = App.Configuration.LastZone
        Try
            App.Configuration.LastZone = "Hangar 9"
            App.Configuration.BeginDate = #3/4/2025#
            App.Configuration.Write()
            ' A new start: a fresh application domain on the same settings file.
            Dim start = AppDomain.CreateDomain("start", Nothing, AppDomain.CurrentDomain.SetupInformation)
            start.DoCallBack(AddressOf ReadSettings)
            Assert.Equal("Hangar 9", start.GetData("LastZone"))
            Assert.Equal(#3/4/2025#, start.GetData("BeginDate"))
            AppDomain.Unload(start)
        Finally
            App.Configuration.LastZone = zone
            App.Configuration.Write()
        End Try
    End Sub

    Private Shared Sub ReadSettings()
        AppDomain.CurrentDomain.SetData("LastZone", App.Configuration.LastZone)
        AppDomain.CurrentDomain.SetData("BeginDate", App.Configuration.BeginDate)
    End Sub

    <Fact>
    Public Sub MainFormSetUpShowsZoneWorkGroupTabsRemarksAndDescriptions()
        Globals.DBMgr.InsertZone("Hangar 1")
        Globals.DBMgr.InsertWorkGroup("Wing")
        Globals.DBMgr.InsertRemark("Bent handle")
        Globals.DBMgr.InsertTool(New ToolRecord("ST-1", "Borescope") With {.CurrentZone = "Hangar 7", .CurrentWorkGroup = "Wing",
            .LastUser = New EmployeeRecord("E-1", "Ray", "Al", "B-1"), .CurrentFENROZAMonitor = New EmployeeRecord()})
        App.Configuration.LastZone = "Hangar 1"
        App.Configuration.StationType = "RENVOTIX"
        Using f As New frmMain()
            Station.Run(f, "setMainForm")
            Assert.Equal("Hangar 1", f.lblZoneValue.Text)
            Assert.Equal({"Wing", "Specific Tooling"}, f.tcMain.TabPages.Cast(Of TabPage)().Select(Function(t) t.Text))
            Assert.Contains("Bent handle", Globals.AllRemarks)
            Assert.Contains("Borescope", f.txtDescription.AutoCompleteCustomSource.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub SplashFadesInAndOutThenCloses()
        Dim started = Now
        Using f As New frmMain()
            f.tmrStartUp.Enabled = False
            Station.Run(f, "bwSplashy_DoWork", Nothing, Nothing)
        End Using
        ' 40 ticks of 50 ms in, a hold, 40 out: the fade's end state, then the form is closed.
        Assert.True(Now - started > TimeSpan.FromSeconds(4))
        Assert.Equal({0.0, 0.0, 0.0}, {frmSplashTrans.opacityRate, CDbl(frmSplashTrans.maximizeRate), CDbl(frmSplashTrans.minimizeRate)})
        Assert.Empty(Application.OpenForms.OfType(Of frmSplashTrans)())
    End Sub
End Class
