Public Class frmList
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Owner must be frmMain. Each checked item is prepended, so the last checked item ends up
        ' on top.
        Dim frmParent As frmMain = CType(Me.Owner, frmMain)
        For i As Integer = 0 To lstResults.CheckedItems.Count - 1
            frmParent.lblResults.Text = lstResults.CheckedItems.Item(i) & vbCrLf & frmParent.lblResults.Text
        Next
        Me.Close()
    End Sub
End Class
