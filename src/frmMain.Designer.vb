Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblResults As System.Windows.Forms.Label
    Friend WithEvents grpResults As System.Windows.Forms.GroupBox
    Friend WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents txtRPO As System.Windows.Forms.TextBox
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents lblRPOHead As System.Windows.Forms.Label
    Friend WithEvents mnuSearch As System.Windows.Forms.MenuItem
    Friend WithEvents pDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents lnkElnoVel As System.Windows.Forms.LinkLabel
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuSearch = New System.Windows.Forms.MenuItem
        Me.mnuPrint = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.grpResults = New System.Windows.Forms.GroupBox
        Me.lnkElnoVel = New System.Windows.Forms.LinkLabel
        Me.lblError = New System.Windows.Forms.Label
        Me.lblResults = New System.Windows.Forms.Label
        Me.txtRPO = New System.Windows.Forms.TextBox
        Me.pDoc = New System.Drawing.Printing.PrintDocument
        Me.lblRPOHead = New System.Windows.Forms.Label
        Me.grpResults.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSearch, Me.mnuPrint, Me.mnuExit, Me.MenuItem7})
        Me.MenuItem1.Text = "+ File"
        '
        'mnuSearch
        '
        Me.mnuSearch.Index = 0
        Me.mnuSearch.Text = "Search"
        '
        'mnuPrint
        '
        Me.mnuPrint.Index = 1
        Me.mnuPrint.Text = "Print"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 2
        Me.mnuExit.Text = "Exit"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 3
        Me.MenuItem7.Text = "Open Cup Holder"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem5, Me.MenuItem9, Me.MenuItem10})
        Me.MenuItem3.Text = "+ Help"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "About..."
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Text = "Elnovel.org"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 2
        Me.MenuItem9.Text = "-"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 3
        Me.MenuItem10.Text = "Clear Results"
        '
        'grpResults
        '
        Me.grpResults.Controls.Add(Me.lnkElnoVel)
        Me.grpResults.Controls.Add(Me.lblError)
        Me.grpResults.Controls.Add(Me.lblResults)
        Me.grpResults.Controls.Add(Me.txtRPO)
        Me.grpResults.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpResults.Location = New System.Drawing.Point(8, 96)
        Me.grpResults.Name = "grpResults"
        Me.grpResults.Size = New System.Drawing.Size(392, 208)
        Me.grpResults.TabIndex = 0
        Me.grpResults.TabStop = False
        '
        'lnkElnoVel
        '
        Me.lnkElnoVel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkElnoVel.Location = New System.Drawing.Point(240, 176)
        Me.lnkElnoVel.Name = "lnkElnoVel"
        Me.lnkElnoVel.TabIndex = 7
        Me.lnkElnoVel.TabStop = True
        Me.lnkElnoVel.Text = "Elnovel.org"
        '
        'lblError
        '
        Me.lblError.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblError.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblError.Location = New System.Drawing.Point(8, 16)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(232, 17)
        Me.lblError.TabIndex = 6
        Me.lblError.Text = "Invalid RPO Code"
        Me.lblError.Visible = False
        '
        'lblResults
        '
        Me.lblResults.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResults.Location = New System.Drawing.Point(8, 64)
        Me.lblResults.Name = "lblResults"
        Me.lblResults.Size = New System.Drawing.Size(376, 112)
        Me.lblResults.TabIndex = 5
        '
        'txtRPO
        '
        Me.txtRPO.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRPO.Location = New System.Drawing.Point(8, 32)
        Me.txtRPO.Name = "txtRPO"
        Me.txtRPO.Size = New System.Drawing.Size(376, 26)
        Me.txtRPO.TabIndex = 4
        Me.txtRPO.Text = ""
        '
        'lblRPOHead
        '
        Me.lblRPOHead.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRPOHead.Location = New System.Drawing.Point(8, 8)
        Me.lblRPOHead.Name = "lblRPOHead"
        Me.lblRPOHead.Size = New System.Drawing.Size(192, 48)
        Me.lblRPOHead.TabIndex = 7
        Me.lblRPOHead.Text = "Enter a RPO below to find out what it means"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 21)
        Me.ClientSize = New System.Drawing.Size(410, 309)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblRPOHead, Me.grpResults})
        Me.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.Text = "RPO.Elnovel.org"
        Me.grpResults.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
