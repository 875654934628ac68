''' <summary>
''' Shows "Waiting For " plus LabelText while a badge or tag is awaited, then closes on the first of
''' three events. Cancel sets CancelClicked, any text arriving in txtTID just closes, and the menu
''' item sets frmMain.RFIDCancel_ManualEntry. Load resets CancelClicked and TID, so each showing
''' starts clean.
''' </summary>
Public Class frmWaitForBadgeTag

    Private Const mstrText As String = "Waiting For "

    Private mstrLabelText As String = ""
    ''' <summary>
    ''' Set this before the form loads, because Load reads it only once to build the caption.
    ''' </summary>
    Public Property LabelText() As String
        Get
            Return mstrLabelText
        End Get
        Set(ByVal value As String)
            mstrLabelText = value
        End Set
    End Property

    Public CancelClicked As Boolean = False
    Public TID As String = ""

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        CancelClicked = True
        Me.Close()
    End Sub

    Private Sub frmWaitForBadgeTag_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblText.Text = mstrText + mstrLabelText
        CancelClicked = False
        TID = ""
    End Sub

    ''' <summary>
    ''' The first character that lands in txtTID fires this handler and closes the form.
    ''' </summary>
    Private Sub txtTID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTID.TextChanged
        Me.Close()
    End Sub

    Private Sub ManuallyEnterNumberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManuallyEnterNumberToolStripMenuItem.Click
        frmMain.RFIDCancel_ManualEntry = True
        Me.Close()
    End Sub
End Class
