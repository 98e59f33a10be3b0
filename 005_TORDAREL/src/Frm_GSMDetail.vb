Imports CommonPrj.Common

''' <summary>
''' The detail dialog of the SMS page for the notice content: edits entries 96-111 of
''' BigConfig_GSM1, one word each. The caption comes from Tag. OK stores, Cancel drops the edits.
''' </summary>
Public Class Frm_GSMDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ConfigList index shown by editor 0, so editor i edits entry First + i.
    ''' </summary>
    Private First As Integer
    Private Editors() As UserControl.EditConfig_

    Public Sub New()
        ' Sixteen entries starting at 96 gives entries 96 to 111. Frm_GSMDetail1 uses the
        ' protected constructor for 112 to 126.
        Me.New(96, 16)
    End Sub

    Protected Sub New(ByVal firstEntry As Integer, ByVal count As Integer)
        First = firstEntry
        ReDim Editors(count - 1)
        Dim Panel1 As New Panel, Button1 As New Button, Button2 As New Button
        Panel1.SetBounds(0, 0, 600, 400)
        Panel1.AutoScroll = True
        For i As Integer = 0 To count - 1
            Editors(i) = New UserControl.EditConfig_
            ' A maximum of 65535 lets each editor cover the whole range of a 16-bit word.
            Editors(i).CNumMax = 65535
            Editors(i).CTrackMax = 65535
            Editors(i).CName = CStr(First + i)
            ' Rows are 30 pixels apart, so the sixteenth row starts at y = 458, past the 400-pixel
            ' panel, and AutoScroll is needed to reach it.
            Editors(i).Location = New Point(8, 8 + i * 30)
            Panel1.Controls.Add(Editors(i))
        Next
        Button1.Text = "OK"
        Button1.DialogResult = DialogResult.OK
        Button1.SetBounds(430, 410, 75, 26)
        Button2.Text = "Cancel"
        Button2.DialogResult = DialogResult.Cancel
        Button2.SetBounds(515, 410, 75, 26)
        AddHandler Button1.Click, AddressOf Button1_Click
        Controls.AddRange(New Control() {Panel1, Button1, Button2})
        AcceptButton = Button1
        CancelButton = Button2
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(600, 446)
    End Sub

    Private Sub Frm_GSMDetail_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Load reads Tag, so the caller has to set it before the dialog is shown.
        Text = CStr(Tag)
        For i As Integer = 0 To Editors.Length - 1
            ' The editors show the values already in the block. No device read happens here.
            Editors(i).CValue = BigConfig_GSM1.ConfigList(First + i).IndataValue
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs)
        For i As Integer = 0 To Editors.Length - 1
            ' Only OK copies back. Cancel has no handler, so the block keeps its previous values.
            BigConfig_GSM1.ConfigList(First + i).IndataValue = Editors(i).CValue
        Next
    End Sub
End Class
