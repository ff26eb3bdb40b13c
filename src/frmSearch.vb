''' <summary>
''' Search box. OK returns DialogResult.OK and is the accept button, so Enter also searches.
''' </summary>
Public Class frmSearch
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

End Class
