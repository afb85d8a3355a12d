<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Updates
    Inherits DisplayWin.DisplayWin

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.ULRenewal = New Infragistics.Win.Misc.UltraLabel()
        Me.UGBBrowse = New Infragistics.Win.Misc.UltraGroupBox()
        Me.WebBrowser = New System.Windows.Forms.WebBrowser()
        Me.txtActivateCode = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UBNow2 = New Infragistics.Win.Misc.UltraButton()
        Me.UBNow1 = New Infragistics.Win.Misc.UltraButton()
        Me.UPNow0 = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UBPurchase = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.UCEUSPaper = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UCEWorldCoin = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UCEUSCoin = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UBNow7 = New Infragistics.Win.Misc.UltraButton()
        Me.UBNow6 = New Infragistics.Win.Misc.UltraButton()
        Me.UBActivate = New Infragistics.Win.Misc.UltraButton()
        Me.UCEPMQ4 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UCEPMQ3 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UCEPMQ2 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UCEPMQ1 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UCECoinQ4 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UCECoinQ3 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UCECoinQ2 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UCECoinQ1 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UPDone = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.UBDirectLink1 = New Infragistics.Win.Misc.UltraButton()
        Me.UBDirectLink2 = New Infragistics.Win.Misc.UltraButton()
        Me.UBDirectLink3 = New Infragistics.Win.Misc.UltraButton()
        Me.UBDirectLink4 = New Infragistics.Win.Misc.UltraButton()
        Me.UBDirectLink5 = New Infragistics.Win.Misc.UltraButton()
        Me.ULDirect = New Infragistics.Win.Misc.UltraLabel()
        Me.UTEDirectLink = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UBShowDirect = New Infragistics.Win.Misc.UltraButton()
        CType(Me.UGBBrowse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UGBBrowse.SuspendLayout()
        CType(Me.txtActivateCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCEUSPaper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCEWorldCoin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCEUSCoin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCEPMQ4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCEPMQ3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCEPMQ2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCEPMQ1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCECoinQ4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCECoinQ3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCECoinQ2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UCECoinQ1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UTEDirectLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.TextHAlignAsString = "Center"
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Location = New System.Drawing.Point(124, 10)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(339, 23)
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Checked Items are Included in your subsciption"
        '
        'UltraLabel2
        '
        Appearance2.TextHAlignAsString = "Center"
        Me.UltraLabel2.Appearance = Appearance2
        Me.UltraLabel2.Location = New System.Drawing.Point(95, 68)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(484, 45)
        Me.UltraLabel2.TabIndex = 1
        Me.UltraLabel2.Text = "An Update Now button indicates availaiabiliy of a new update - click on the button" & _
    " and follow instructions to download and install."
        '
        'ULRenewal
        '
        Appearance3.TextHAlignAsString = "Center"
        Me.ULRenewal.Appearance = Appearance3
        Me.ULRenewal.Location = New System.Drawing.Point(29, 39)
        Me.ULRenewal.Name = "ULRenewal"
        Me.ULRenewal.Size = New System.Drawing.Size(575, 23)
        Me.ULRenewal.TabIndex = 33
        Me.ULRenewal.Text = "Your Subscription expires on: "
        '
        'UGBBrowse
        '
        Appearance4.BackColor = System.Drawing.Color.Red
        Me.UGBBrowse.Appearance = Appearance4
        Me.UGBBrowse.Controls.Add(Me.WebBrowser)
        Me.UGBBrowse.Location = New System.Drawing.Point(612, 503)
        Me.UGBBrowse.Name = "UGBBrowse"
        Me.UGBBrowse.Size = New System.Drawing.Size(780, 560)
        Me.UGBBrowse.TabIndex = 36
        Me.UGBBrowse.Visible = False
        '
        'WebBrowser
        '
        Me.WebBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser.Location = New System.Drawing.Point(3, 0)
        Me.WebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser.Name = "WebBrowser"
        Me.WebBrowser.Size = New System.Drawing.Size(774, 557)
        Me.WebBrowser.TabIndex = 36
        Me.WebBrowser.Visible = False
        '
        'txtActivateCode
        '
        Me.txtActivateCode.Location = New System.Drawing.Point(40, 332)
        Me.txtActivateCode.Name = "txtActivateCode"
        Me.txtActivateCode.Size = New System.Drawing.Size(289, 26)
        Me.txtActivateCode.TabIndex = 62
        '
        'UBNow2
        '
        Appearance5.BackColor = System.Drawing.SystemColors.ButtonFace
        Appearance5.ForeColor = System.Drawing.Color.Black
        Me.UBNow2.Appearance = Appearance5
        Me.UBNow2.Location = New System.Drawing.Point(315, 182)
        Me.UBNow2.Name = "UBNow2"
        Me.UBNow2.Size = New System.Drawing.Size(136, 22)
        Me.UBNow2.TabIndex = 55
        Me.UBNow2.Tag = "2"
        Me.UBNow2.Text = "Update Now"
        '
        'UBNow1
        '
        Appearance6.BackColor = System.Drawing.SystemColors.ButtonFace
        Appearance6.ForeColor = System.Drawing.Color.Black
        Me.UBNow1.Appearance = Appearance6
        Me.UBNow1.Location = New System.Drawing.Point(315, 156)
        Me.UBNow1.Name = "UBNow1"
        Me.UBNow1.Size = New System.Drawing.Size(136, 22)
        Me.UBNow1.TabIndex = 54
        Me.UBNow1.Tag = "1"
        Me.UBNow1.Text = "Update Now"
        '
        'UPNow0
        '
        Appearance7.BackColor = System.Drawing.SystemColors.ButtonFace
        Appearance7.ForeColor = System.Drawing.Color.Black
        Me.UPNow0.Appearance = Appearance7
        Me.UPNow0.Location = New System.Drawing.Point(315, 130)
        Me.UPNow0.Name = "UPNow0"
        Me.UPNow0.Size = New System.Drawing.Size(136, 22)
        Me.UPNow0.TabIndex = 53
        Me.UPNow0.Tag = "0"
        Me.UPNow0.Text = "Update Now"
        '
        'UltraLabel4
        '
        Appearance8.TextHAlignAsString = "Left"
        Me.UltraLabel4.Appearance = Appearance8
        Me.UltraLabel4.Location = New System.Drawing.Point(29, 296)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(338, 41)
        Me.UltraLabel4.TabIndex = 50
        Me.UltraLabel4.Text = "Enter activation code (provided by e-mail) at time of subscription purchase or ren" & _
    "ewal)"
        '
        'UBPurchase
        '
        Appearance9.BackColor = System.Drawing.SystemColors.ButtonFace
        Appearance9.ForeColor = System.Drawing.Color.Black
        Me.UBPurchase.Appearance = Appearance9
        Me.UBPurchase.Location = New System.Drawing.Point(29, 420)
        Me.UBPurchase.Name = "UBPurchase"
        Me.UBPurchase.Size = New System.Drawing.Size(328, 29)
        Me.UBPurchase.TabIndex = 49
        Me.UBPurchase.Text = "Purchase Subscriptions"
        '
        'UltraLabel5
        '
        Appearance10.TextHAlignAsString = "Left"
        Me.UltraLabel5.Appearance = Appearance10
        Me.UltraLabel5.Enabled = False
        Me.UltraLabel5.Location = New System.Drawing.Point(29, 242)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(241, 23)
        Me.UltraLabel5.TabIndex = 43
        Me.UltraLabel5.Text = "US Paper Money Market Values"
        '
        'UltraLabel3
        '
        Appearance11.TextHAlignAsString = "Left"
        Me.UltraLabel3.Appearance = Appearance11
        Me.UltraLabel3.Enabled = False
        Me.UltraLabel3.Location = New System.Drawing.Point(29, 217)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(241, 23)
        Me.UltraLabel3.TabIndex = 42
        Me.UltraLabel3.Text = "US Coin Market Values"
        '
        'UCEUSPaper
        '
        Me.UCEUSPaper.Enabled = False
        Me.UCEUSPaper.Location = New System.Drawing.Point(29, 182)
        Me.UCEUSPaper.Name = "UCEUSPaper"
        Me.UCEUSPaper.Size = New System.Drawing.Size(280, 20)
        Me.UCEUSPaper.TabIndex = 39
        Me.UCEUSPaper.Text = "United States Paper Money Listings"
        '
        'UCEWorldCoin
        '
        Me.UCEWorldCoin.Enabled = False
        Me.UCEWorldCoin.Location = New System.Drawing.Point(29, 156)
        Me.UCEWorldCoin.Name = "UCEWorldCoin"
        Me.UCEWorldCoin.Size = New System.Drawing.Size(280, 20)
        Me.UCEWorldCoin.TabIndex = 38
        Me.UCEWorldCoin.Text = "World Coin Database Listings"
        '
        'UCEUSCoin
        '
        Me.UCEUSCoin.Enabled = False
        Me.UCEUSCoin.Location = New System.Drawing.Point(29, 130)
        Me.UCEUSCoin.Name = "UCEUSCoin"
        Me.UCEUSCoin.Size = New System.Drawing.Size(280, 20)
        Me.UCEUSCoin.TabIndex = 37
        Me.UCEUSCoin.Text = "United States Coin Database Listings"
        '
        'UBNow7
        '
        Appearance12.BackColor = System.Drawing.SystemColors.ButtonFace
        Appearance12.ForeColor = System.Drawing.Color.Black
        Me.UBNow7.Appearance = Appearance12
        Me.UBNow7.Location = New System.Drawing.Point(497, 246)
        Me.UBNow7.Name = "UBNow7"
        Me.UBNow7.Size = New System.Drawing.Size(141, 22)
        Me.UBNow7.TabIndex = 60
        Me.UBNow7.Tag = "7"
        Me.UBNow7.Text = "Update Now"
        '
        'UBNow6
        '
        Appearance13.BackColor = System.Drawing.SystemColors.ButtonFace
        Appearance13.ForeColor = System.Drawing.Color.Black
        Me.UBNow6.Appearance = Appearance13
        Me.UBNow6.Location = New System.Drawing.Point(497, 224)
        Me.UBNow6.Name = "UBNow6"
        Me.UBNow6.Size = New System.Drawing.Size(141, 22)
        Me.UBNow6.TabIndex = 59
        Me.UBNow6.Tag = "6"
        Me.UBNow6.Text = "Update Now"
        '
        'UBActivate
        '
        Appearance14.BackColor = System.Drawing.SystemColors.ButtonFace
        Appearance14.ForeColor = System.Drawing.Color.Black
        Me.UBActivate.Appearance = Appearance14
        Me.UBActivate.Location = New System.Drawing.Point(29, 364)
        Me.UBActivate.Name = "UBActivate"
        Me.UBActivate.Size = New System.Drawing.Size(328, 29)
        Me.UBActivate.TabIndex = 51
        Me.UBActivate.Text = "Activate Subscriptions"
        '
        'UCEPMQ4
        '
        Me.UCEPMQ4.Enabled = False
        Me.UCEPMQ4.Location = New System.Drawing.Point(435, 245)
        Me.UCEPMQ4.Name = "UCEPMQ4"
        Me.UCEPMQ4.Size = New System.Drawing.Size(56, 20)
        Me.UCEPMQ4.TabIndex = 47
        Me.UCEPMQ4.Text = "Q4"
        '
        'UCEPMQ3
        '
        Me.UCEPMQ3.Enabled = False
        Me.UCEPMQ3.Location = New System.Drawing.Point(385, 246)
        Me.UCEPMQ3.Name = "UCEPMQ3"
        Me.UCEPMQ3.Size = New System.Drawing.Size(47, 20)
        Me.UCEPMQ3.TabIndex = 46
        Me.UCEPMQ3.Text = "Q3"
        '
        'UCEPMQ2
        '
        Me.UCEPMQ2.Enabled = False
        Me.UCEPMQ2.Location = New System.Drawing.Point(336, 246)
        Me.UCEPMQ2.Name = "UCEPMQ2"
        Me.UCEPMQ2.Size = New System.Drawing.Size(43, 20)
        Me.UCEPMQ2.TabIndex = 45
        Me.UCEPMQ2.Text = "Q2"
        '
        'UCEPMQ1
        '
        Me.UCEPMQ1.Enabled = False
        Me.UCEPMQ1.Location = New System.Drawing.Point(283, 245)
        Me.UCEPMQ1.Name = "UCEPMQ1"
        Me.UCEPMQ1.Size = New System.Drawing.Size(56, 20)
        Me.UCEPMQ1.TabIndex = 44
        Me.UCEPMQ1.Text = "Q1"
        '
        'UCECoinQ4
        '
        Me.UCECoinQ4.Enabled = False
        Me.UCECoinQ4.Location = New System.Drawing.Point(435, 220)
        Me.UCECoinQ4.Name = "UCECoinQ4"
        Me.UCECoinQ4.Size = New System.Drawing.Size(44, 20)
        Me.UCECoinQ4.TabIndex = 67
        Me.UCECoinQ4.Text = "Q4"
        '
        'UCECoinQ3
        '
        Me.UCECoinQ3.Enabled = False
        Me.UCECoinQ3.Location = New System.Drawing.Point(385, 220)
        Me.UCECoinQ3.Name = "UCECoinQ3"
        Me.UCECoinQ3.Size = New System.Drawing.Size(44, 20)
        Me.UCECoinQ3.TabIndex = 66
        Me.UCECoinQ3.Text = "Q3"
        '
        'UCECoinQ2
        '
        Me.UCECoinQ2.Enabled = False
        Me.UCECoinQ2.Location = New System.Drawing.Point(335, 220)
        Me.UCECoinQ2.Name = "UCECoinQ2"
        Me.UCECoinQ2.Size = New System.Drawing.Size(44, 20)
        Me.UCECoinQ2.TabIndex = 65
        Me.UCECoinQ2.Text = "Q2"
        '
        'UCECoinQ1
        '
        Me.UCECoinQ1.Enabled = False
        Me.UCECoinQ1.Location = New System.Drawing.Point(285, 220)
        Me.UCECoinQ1.Name = "UCECoinQ1"
        Me.UCECoinQ1.Size = New System.Drawing.Size(54, 20)
        Me.UCECoinQ1.TabIndex = 64
        Me.UCECoinQ1.Text = "Q1"
        '
        'UPDone
        '
        Appearance15.BackColor = System.Drawing.SystemColors.ButtonFace
        Appearance15.ForeColor = System.Drawing.Color.Black
        Me.UPDone.Appearance = Appearance15
        Me.UPDone.Location = New System.Drawing.Point(405, 420)
        Me.UPDone.Name = "UPDone"
        Me.UPDone.Size = New System.Drawing.Size(199, 29)
        Me.UPDone.TabIndex = 68
        Me.UPDone.Text = "Done with Update Manager"
        '
        'UltraLabel6
        '
        Appearance16.TextHAlignAsString = "Left"
        Me.UltraLabel6.Appearance = Appearance16
        Me.UltraLabel6.Location = New System.Drawing.Point(29, 467)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(400, 61)
        Me.UltraLabel6.TabIndex = 69
        Me.UltraLabel6.Text = "If the download does not start after clicking  on Update Now you can show the dire" & _
    "ct link and copy it to the URL line of your browser to initiate the update"
        '
        'UBDirectLink1
        '
        Appearance17.BackColor = System.Drawing.SystemColors.ButtonFace
        Appearance17.ForeColor = System.Drawing.Color.Black
        Me.UBDirectLink1.Appearance = Appearance17
        Me.UBDirectLink1.Location = New System.Drawing.Point(646, 130)
        Me.UBDirectLink1.Name = "UBDirectLink1"
        Me.UBDirectLink1.Size = New System.Drawing.Size(136, 22)
        Me.UBDirectLink1.TabIndex = 70
        Me.UBDirectLink1.Tag = "20"
        Me.UBDirectLink1.Text = "Show Direct Link"
        Me.UBDirectLink1.Visible = False
        '
        'UBDirectLink2
        '
        Appearance18.BackColor = System.Drawing.SystemColors.ButtonFace
        Appearance18.ForeColor = System.Drawing.Color.Black
        Me.UBDirectLink2.Appearance = Appearance18
        Me.UBDirectLink2.Location = New System.Drawing.Point(646, 156)
        Me.UBDirectLink2.Name = "UBDirectLink2"
        Me.UBDirectLink2.Size = New System.Drawing.Size(136, 22)
        Me.UBDirectLink2.TabIndex = 71
        Me.UBDirectLink2.Tag = "21"
        Me.UBDirectLink2.Text = "Show Direct Link"
        Me.UBDirectLink2.Visible = False
        '
        'UBDirectLink3
        '
        Appearance19.BackColor = System.Drawing.SystemColors.ButtonFace
        Appearance19.ForeColor = System.Drawing.Color.Black
        Me.UBDirectLink3.Appearance = Appearance19
        Me.UBDirectLink3.Location = New System.Drawing.Point(646, 182)
        Me.UBDirectLink3.Name = "UBDirectLink3"
        Me.UBDirectLink3.Size = New System.Drawing.Size(136, 22)
        Me.UBDirectLink3.TabIndex = 72
        Me.UBDirectLink3.Tag = "22"
        Me.UBDirectLink3.Text = "Show Direct Link"
        Me.UBDirectLink3.Visible = False
        '
        'UBDirectLink4
        '
        Appearance20.BackColor = System.Drawing.SystemColors.ButtonFace
        Appearance20.ForeColor = System.Drawing.Color.Black
        Me.UBDirectLink4.Appearance = Appearance20
        Me.UBDirectLink4.Location = New System.Drawing.Point(646, 224)
        Me.UBDirectLink4.Name = "UBDirectLink4"
        Me.UBDirectLink4.Size = New System.Drawing.Size(136, 22)
        Me.UBDirectLink4.TabIndex = 73
        Me.UBDirectLink4.Tag = "26"
        Me.UBDirectLink4.Text = "Show Direct Link"
        Me.UBDirectLink4.Visible = False
        '
        'UBDirectLink5
        '
        Appearance21.BackColor = System.Drawing.SystemColors.ButtonFace
        Appearance21.ForeColor = System.Drawing.Color.Black
        Me.UBDirectLink5.Appearance = Appearance21
        Me.UBDirectLink5.Location = New System.Drawing.Point(646, 246)
        Me.UBDirectLink5.Name = "UBDirectLink5"
        Me.UBDirectLink5.Size = New System.Drawing.Size(136, 22)
        Me.UBDirectLink5.TabIndex = 74
        Me.UBDirectLink5.Tag = "27"
        Me.UBDirectLink5.Text = "Show Direct Link"
        Me.UBDirectLink5.Visible = False
        '
        'ULDirect
        '
        Appearance22.TextHAlignAsString = "Left"
        Me.ULDirect.Appearance = Appearance22
        Me.ULDirect.Enabled = False
        Me.ULDirect.Location = New System.Drawing.Point(435, 303)
        Me.ULDirect.Name = "ULDirect"
        Me.ULDirect.Size = New System.Drawing.Size(82, 23)
        Me.ULDirect.TabIndex = 75
        Me.ULDirect.Text = "Direct Link"
        Me.ULDirect.Visible = False
        '
        'UTEDirectLink
        '
        Me.UTEDirectLink.Location = New System.Drawing.Point(435, 332)
        Me.UTEDirectLink.Name = "UTEDirectLink"
        Me.UTEDirectLink.Size = New System.Drawing.Size(416, 26)
        Me.UTEDirectLink.TabIndex = 76
        Me.UTEDirectLink.Visible = False
        '
        'UBShowDirect
        '
        Appearance23.BackColor = System.Drawing.SystemColors.ButtonFace
        Appearance23.ForeColor = System.Drawing.Color.Black
        Me.UBShowDirect.Appearance = Appearance23
        Me.UBShowDirect.Location = New System.Drawing.Point(75, 520)
        Me.UBShowDirect.Name = "UBShowDirect"
        Me.UBShowDirect.Size = New System.Drawing.Size(234, 22)
        Me.UBShowDirect.TabIndex = 77
        Me.UBShowDirect.Tag = "0"
        Me.UBShowDirect.Text = "Show Direct Links"
        '
        'Updates
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(992, 554)
        Me.Controls.Add(Me.UBShowDirect)
        Me.Controls.Add(Me.UTEDirectLink)
        Me.Controls.Add(Me.ULDirect)
        Me.Controls.Add(Me.UBDirectLink5)
        Me.Controls.Add(Me.UBDirectLink4)
        Me.Controls.Add(Me.UBDirectLink3)
        Me.Controls.Add(Me.UBDirectLink2)
        Me.Controls.Add(Me.UBDirectLink1)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.UGBBrowse)
        Me.Controls.Add(Me.UPDone)
        Me.Controls.Add(Me.ULRenewal)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.UCECoinQ4)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UCECoinQ3)
        Me.Controls.Add(Me.UCECoinQ2)
        Me.Controls.Add(Me.UCECoinQ1)
        Me.Controls.Add(Me.txtActivateCode)
        Me.Controls.Add(Me.UBNow2)
        Me.Controls.Add(Me.UBNow1)
        Me.Controls.Add(Me.UPNow0)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.UBPurchase)
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.UCEUSPaper)
        Me.Controls.Add(Me.UCEWorldCoin)
        Me.Controls.Add(Me.UCEUSCoin)
        Me.Controls.Add(Me.UBNow7)
        Me.Controls.Add(Me.UBNow6)
        Me.Controls.Add(Me.UBActivate)
        Me.Controls.Add(Me.UCEPMQ4)
        Me.Controls.Add(Me.UCEPMQ3)
        Me.Controls.Add(Me.UCEPMQ2)
        Me.Controls.Add(Me.UCEPMQ1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Name = "Updates"
        CType(Me.UGBBrowse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UGBBrowse.ResumeLayout(False)
        CType(Me.txtActivateCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCEUSPaper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCEWorldCoin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCEUSCoin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCEPMQ4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCEPMQ3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCEPMQ2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCEPMQ1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCECoinQ4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCECoinQ3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCECoinQ2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UCECoinQ1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UTEDirectLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ULRenewal As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UGBBrowse As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents WebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents txtActivateCode As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UBNow2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UBNow1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UPNow0 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UBPurchase As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UCEUSPaper As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UCEWorldCoin As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UCEUSCoin As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UBNow7 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UBNow6 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UBActivate As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UCEPMQ4 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UCEPMQ3 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UCEPMQ2 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UCEPMQ1 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UCECoinQ4 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UCECoinQ3 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UCECoinQ2 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UCECoinQ1 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UPDone As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UBDirectLink1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UBDirectLink2 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UBDirectLink3 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UBDirectLink4 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UBDirectLink5 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ULDirect As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UTEDirectLink As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UBShowDirect As Infragistics.Win.Misc.UltraButton

End Class
