Imports System.ComponentModel

Partial Public Class frmInterop
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblHighway As System.Windows.Forms.Label
    Friend WithEvents grpDelphi1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblResponse1 As System.Windows.Forms.Label
    Friend WithEvents lblRequest1 As System.Windows.Forms.Label
    Friend WithEvents cmbDelphi As System.Windows.Forms.Button
    Friend WithEvents txtDelphiReq As System.Windows.Forms.TextBox
    Friend WithEvents tltForm As System.Windows.Forms.ToolTip
    Friend WithEvents lblCapeResp As System.Windows.Forms.Label
    Friend WithEvents txtCapeResp As System.Windows.Forms.TextBox
    Friend WithEvents lblCapeReq As System.Windows.Forms.Label
    Friend WithEvents txtDelphiResp As System.Windows.Forms.TextBox
    Friend WithEvents txtCapeReq As System.Windows.Forms.TextBox
    Friend WithEvents cmbCapeClear As System.Windows.Forms.Button
    Friend WithEvents grpCapeClear As System.Windows.Forms.GroupBox
    Friend WithEvents txtSky As System.Windows.Forms.TextBox
    Friend WithEvents cmbApache As System.Windows.Forms.Button
    Friend WithEvents txtApacheResp As System.Windows.Forms.TextBox
    Friend WithEvents grpApache As System.Windows.Forms.GroupBox
    Friend WithEvents grpApache2 As System.Windows.Forms.GroupBox
#End Region

    <STAThread()> _
    Shared Sub Main()
        Application.Run(New frmInterop())
    End Sub

    Friend WithEvents txtApacheCA As System.Windows.Forms.TextBox
    Friend WithEvents cmbApache2 As System.Windows.Forms.Button
    Friend WithEvents txtHighway As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grpDelphi1 = New System.Windows.Forms.GroupBox()
        Me.lblResponse1 = New System.Windows.Forms.Label()
        Me.txtDelphiResp = New System.Windows.Forms.TextBox()
        Me.lblRequest1 = New System.Windows.Forms.Label()
        Me.txtDelphiReq = New System.Windows.Forms.TextBox()
        Me.cmbDelphi = New System.Windows.Forms.Button()
        Me.tltForm = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtCapeReq = New System.Windows.Forms.TextBox()
        Me.cmbCapeClear = New System.Windows.Forms.Button()
        Me.cmbApache = New System.Windows.Forms.Button()
        Me.cmbApache2 = New System.Windows.Forms.Button()
        Me.txtHighway = New System.Windows.Forms.TextBox()
        Me.grpCapeClear = New System.Windows.Forms.GroupBox()
        Me.txtSky = New System.Windows.Forms.TextBox()
        Me.lblCapeResp = New System.Windows.Forms.Label()
        Me.txtCapeResp = New System.Windows.Forms.TextBox()
        Me.lblCapeReq = New System.Windows.Forms.Label()
        Me.grpApache = New System.Windows.Forms.GroupBox()
        Me.txtApacheResp = New System.Windows.Forms.TextBox()
        Me.grpApache2 = New System.Windows.Forms.GroupBox()
        Me.lblHighway = New System.Windows.Forms.Label()
        Me.txtApacheCA = New System.Windows.Forms.TextBox()
        Me.grpDelphi1.SuspendLayout()
        Me.grpCapeClear.SuspendLayout()
        Me.grpApache.SuspendLayout()
        Me.grpApache2.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDelphi1
        '
        Me.grpDelphi1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblResponse1, Me.txtDelphiResp, Me.lblRequest1, Me.txtDelphiReq, Me.cmbDelphi})
        Me.grpDelphi1.Location = New System.Drawing.Point(13, 16)
        Me.grpDelphi1.Name = "grpDelphi1"
        Me.grpDelphi1.Size = New System.Drawing.Size(387, 56)
        Me.grpDelphi1.TabIndex = 5
        Me.grpDelphi1.TabStop = False
        Me.grpDelphi1.Text = "Roman Numeral to Arabic (and vice versa) Converter (J. Sample)"
        '
        'lblResponse1
        '
        Me.lblResponse1.Location = New System.Drawing.Point(245, 26)
        Me.lblResponse1.Name = "lblResponse1"
        Me.lblResponse1.Size = New System.Drawing.Size(58, 17)
        Me.lblResponse1.TabIndex = 9
        Me.lblResponse1.Text = "Response:"
        '
        'txtDelphiResp
        '
        Me.txtDelphiResp.Location = New System.Drawing.Point(305, 21)
        Me.txtDelphiResp.Name = "txtDelphiResp"
        Me.txtDelphiResp.Size = New System.Drawing.Size(70, 20)
        Me.txtDelphiResp.TabIndex = 8
        Me.txtDelphiResp.Text = ""
        '
        'lblRequest1
        '
        Me.lblRequest1.Location = New System.Drawing.Point(96, 25)
        Me.lblRequest1.Name = "lblRequest1"
        Me.lblRequest1.Size = New System.Drawing.Size(51, 17)
        Me.lblRequest1.TabIndex = 7
        Me.lblRequest1.Text = "Request:"
        '
        'txtDelphiReq
        '
        Me.txtDelphiReq.Location = New System.Drawing.Point(156, 21)
        Me.txtDelphiReq.Name = "txtDelphiReq"
        Me.txtDelphiReq.Size = New System.Drawing.Size(71, 20)
        Me.txtDelphiReq.TabIndex = 6
        Me.txtDelphiReq.Text = "MMII"
        Me.tltForm.SetToolTip(Me.txtDelphiReq, "Type a Roman or Arabic Number")
        '
        'cmbDelphi
        '
        Me.cmbDelphi.Location = New System.Drawing.Point(13, 20)
        Me.cmbDelphi.Name = "cmbDelphi"
        Me.cmbDelphi.Size = New System.Drawing.Size(66, 24)
        Me.cmbDelphi.TabIndex = 5
        Me.cmbDelphi.Text = "Delphi"
        Me.tltForm.SetToolTip(Me.cmbDelphi, "Click to return Roman -> Arabic or Arabic -> Roman values")
        '
        'txtCapeReq
        '
        Me.txtCapeReq.Location = New System.Drawing.Point(145, 21)
        Me.txtCapeReq.Name = "txtCapeReq"
        Me.txtCapeReq.Size = New System.Drawing.Size(39, 20)
        Me.txtCapeReq.TabIndex = 6
        Me.txtCapeReq.Text = "KOAK"
        Me.tltForm.SetToolTip(Me.txtCapeReq, "Type K and an airport station identifer")
        '
        'cmbCapeClear
        '
        Me.cmbCapeClear.Location = New System.Drawing.Point(14, 20)
        Me.cmbCapeClear.Name = "cmbCapeClear"
        Me.cmbCapeClear.Size = New System.Drawing.Size(72, 24)
        Me.cmbCapeClear.TabIndex = 5
        Me.cmbCapeClear.Text = "CapeClear"
        Me.tltForm.SetToolTip(Me.cmbCapeClear, "Click to return a weather summary and sky conditions from a NOAA weather station")
        '
        'cmbApache
        '
        Me.cmbApache.Location = New System.Drawing.Point(14, 20)
        Me.cmbApache.Name = "cmbApache"
        Me.cmbApache.Size = New System.Drawing.Size(67, 24)
        Me.cmbApache.TabIndex = 5
        Me.cmbApache.Text = "Apache"
        Me.tltForm.SetToolTip(Me.cmbApache, "Click to return a summary of Chicago traffic conditions")
        '
        'cmbApache2
        '
        Me.cmbApache2.Location = New System.Drawing.Point(14, 20)
        Me.cmbApache2.Name = "cmbApache2"
        Me.cmbApache2.Size = New System.Drawing.Size(67, 24)
        Me.cmbApache2.TabIndex = 5
        Me.cmbApache2.Text = "Apache"
        Me.tltForm.SetToolTip(Me.cmbApache2, "Click to return California traffic restrictions for the specified highway")
        '
        'txtHighway
        '
        Me.txtHighway.Location = New System.Drawing.Point(12, 87)
        Me.txtHighway.Name = "txtHighway"
        Me.txtHighway.Size = New System.Drawing.Size(37, 20)
        Me.txtHighway.TabIndex = 9
        Me.txtHighway.Text = "80"
        Me.tltForm.SetToolTip(Me.txtHighway, "Type a highway number without a prefix")
        '
        'grpCapeClear
        '
        Me.grpCapeClear.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtSky, Me.lblCapeResp, Me.txtCapeResp, Me.lblCapeReq, Me.txtCapeReq, Me.cmbCapeClear})
        Me.grpCapeClear.Location = New System.Drawing.Point(12, 88)
        Me.grpCapeClear.Name = "grpCapeClear"
        Me.grpCapeClear.Size = New System.Drawing.Size(580, 120)
        Me.grpCapeClear.TabIndex = 10
        Me.grpCapeClear.TabStop = False
        Me.grpCapeClear.Text = "Airport Weather Summary from NOAA (CapeScience.CapeClear)"
        '
        'txtSky
        '
        Me.txtSky.Location = New System.Drawing.Point(12, 53)
        Me.txtSky.Multiline = True
        Me.txtSky.Name = "txtSky"
        Me.txtSky.Size = New System.Drawing.Size(232, 53)
        Me.txtSky.TabIndex = 10
        Me.txtSky.Text = "Sky conditions"
        '
        'lblCapeResp
        '
        Me.lblCapeResp.Location = New System.Drawing.Point(192, 24)
        Me.lblCapeResp.Name = "lblCapeResp"
        Me.lblCapeResp.Size = New System.Drawing.Size(58, 17)
        Me.lblCapeResp.TabIndex = 9
        Me.lblCapeResp.Text = "Response:"
        '
        'txtCapeResp
        '
        Me.txtCapeResp.Location = New System.Drawing.Point(256, 24)
        Me.txtCapeResp.Multiline = True
        Me.txtCapeResp.Name = "txtCapeResp"
        Me.txtCapeResp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCapeResp.Size = New System.Drawing.Size(312, 83)
        Me.txtCapeResp.TabIndex = 8
        Me.txtCapeResp.Text = "Weather summary (might take a few seconds or occasionally timeout)"
        '
        'lblCapeReq
        '
        Me.lblCapeReq.Location = New System.Drawing.Point(91, 25)
        Me.lblCapeReq.Name = "lblCapeReq"
        Me.lblCapeReq.Size = New System.Drawing.Size(50, 17)
        Me.lblCapeReq.TabIndex = 7
        Me.lblCapeReq.Text = "Identifier:"
        '
        'grpApache
        '
        Me.grpApache.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtApacheResp, Me.cmbApache})
        Me.grpApache.Location = New System.Drawing.Point(12, 216)
        Me.grpApache.Name = "grpApache"
        Me.grpApache.Size = New System.Drawing.Size(580, 120)
        Me.grpApache.TabIndex = 11
        Me.grpApache.TabStop = False
        Me.grpApache.Text = "Travel Times in Minutes for Major Chicago Arteries (Clarity Consulting)"
        '
        'txtApacheResp
        '
        Me.txtApacheResp.Location = New System.Drawing.Point(96, 19)
        Me.txtApacheResp.Multiline = True
        Me.txtApacheResp.Name = "txtApacheResp"
        Me.txtApacheResp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtApacheResp.Size = New System.Drawing.Size(472, 89)
        Me.txtApacheResp.TabIndex = 8
        Me.txtApacheResp.Text = "Chicago traffic times"
        '
        'grpApache2
        '
        Me.grpApache2.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblHighway, Me.txtHighway, Me.txtApacheCA, Me.cmbApache2})
        Me.grpApache2.Location = New System.Drawing.Point(12, 344)
        Me.grpApache2.Name = "grpApache2"
        Me.grpApache2.Size = New System.Drawing.Size(581, 120)
        Me.grpApache2.TabIndex = 12
        Me.grpApache2.TabStop = False
        Me.grpApache2.Text = "California Highway Traffic Restrictions (XMethods)"
        '
        'lblHighway
        '
        Me.lblHighway.Location = New System.Drawing.Point(11, 66)
        Me.lblHighway.Name = "lblHighway"
        Me.lblHighway.Size = New System.Drawing.Size(61, 12)
        Me.lblHighway.TabIndex = 10
        Me.lblHighway.Text = "Highway:"
        '
        'txtApacheCA
        '
        Me.txtApacheCA.Location = New System.Drawing.Point(96, 19)
        Me.txtApacheCA.Multiline = True
        Me.txtApacheCA.Name = "txtApacheCA"
        Me.txtApacheCA.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtApacheCA.Size = New System.Drawing.Size(472, 89)
        Me.txtApacheCA.TabIndex = 8
        Me.txtApacheCA.Text = "California highway traffic restrictions"
        '
        'frmInterop
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(603, 477)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grpDelphi1, Me.grpCapeClear, Me.grpApache, Me.grpApache2})
        Me.Name = "frmInterop"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Interoperability Test Form for rpc/encoded XML Web Services "
        Me.grpDelphi1.ResumeLayout(False)
        Me.grpCapeClear.ResumeLayout(False)
        Me.grpApache.ResumeLayout(False)
        Me.grpApache2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
