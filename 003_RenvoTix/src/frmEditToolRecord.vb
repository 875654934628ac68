''' <summary>
''' Form for editing one tool record: it shows the record's fields and writes validated edits back
''' into that same object. The record comes in through the constructor, Load copies its fields into
''' the controls, and Save checks the quantity and description before copying text and check box
''' values back. The parameterless constructor leaves the record Nothing, so no details are shown.
''' </summary>
Public Class frmEditToolRecord

    Private Sub frmEditToolRecord_Load(sender As Object, e As EventArgs) Handles Me.Load
        ShowToolDetails()
    End Sub

    Private Sub ShowToolDetails()
        Try
            If Not ActRecord Is Nothing Then
                lblTagID.Text = ActRecord.TagID
                txtRemarks.Text = ActRecord.Remarks
                txtQuantityCheckedIn.Text = ActRecord.Quantity.ToString
                chkInspected.Checked = ActRecord.Inspected
                chkLanyard.Checked = ActRecord.Lanyard
                txtDescription.Text = ActRecord.Description
                txtToolID.Text = ActRecord.ToolId

                ' Both are cleared so that an image from an earlier record does not stay visible
                ' when this record has no photos.
                picTool.ImageLocation = ""
                picTool.Image = Nothing

                ' With no photos the method exits here, so picTool.Tag is not set.
                If ActRecord.PhotoFilePaths.Count = 0 Then
                    lblPictureTotal.Text = "No Photos"
                    Exit Sub
                Else
                    lblPictureTotal.Text = ActRecord.PhotoFilePaths.Count.ToString + " Photos"
                    ' Only the first photo path is loaded for display, while Tag keeps the full
                    ' list.
                    picTool.ImageLocation = ActRecord.PhotoFilePaths.Item(0)
                End If
                picTool.Tag = ActRecord.PhotoFilePaths

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private ActRecord As ToolRecord

    Public Sub New(ByVal ActRec As ToolRecord)
        InitializeComponent()
        ActRecord = ActRec
    End Sub
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnSaveItem_Click(sender As Object, e As EventArgs) Handles btnSaveItem.Click
        Try
            'Set the quantity checked in

            If Not txtQuantityCheckedIn.Text = "" Then
                ' IsNumeric accepts decimals, which CInt later rounds half to even, so "2.5" is
                ' saved as 2. Values that are too large for Integer fail in CInt and are reported
                ' by the Catch.
                If Not IsNumeric(txtQuantityCheckedIn.Text) Then
                    MsgBox("Entered quantity is not a valid number", , "Invalid Data")
                    txtQuantityCheckedIn.Focus()
                    Exit Sub
                End If
            Else
                MsgBox("Entered quantity is not a valid number", , "Invalid Data")
                txtQuantityCheckedIn.Focus()
                Exit Sub
            End If

            If txtDescription.Text = "" Then
                MsgBox("Enter a Description", , "Invalid Data")
                txtDescription.Focus()
                Exit Sub
            End If
            ActRecord.Remarks = txtRemarks.Text
            ActRecord.Description = txtDescription.Text

            ' Edits change the object the caller passed in directly, so the caller sees them
            ' without any return value.
            ActRecord.Quantity = CInt(txtQuantityCheckedIn.Text)

            ActRecord.Inspected = chkInspected.Checked
            ActRecord.Lanyard = chkLanyard.Checked

            If rbDispo1.Checked = True Then
                '1 = Send to storage, repair, or another location
            Else
                '2 = Recommendation for Dispo
            End If

        Catch ex As Exception
            MsgBox("Error adding Tool: " + ex.Message)

        End Try
    End Sub

    Private Sub btnCancelDetails_Click(sender As Object, e As EventArgs) Handles btnCancelDetails.Click
        Me.Close()
    End Sub


End Class
