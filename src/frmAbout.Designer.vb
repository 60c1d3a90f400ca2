Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblHyperlink As System.Windows.Forms.Label
    Friend WithEvents lblCopyright1 As System.Windows.Forms.Label
    Friend WithEvents lblAppTitle As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDisclaimer As System.Windows.Forms.Label
    Friend WithEvents lblSerialNum As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblHyperlink = New System.Windows.Forms.Label
        Me.lblCopyright1 = New System.Windows.Forms.Label
        Me.lblAppTitle = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblDisclaimer = New System.Windows.Forms.Label
        Me.lblSerialNum = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblVersion.Location = New System.Drawing.Point(18, 48)
        Me.lblVersion.Size = New System.Drawing.Size(205, 15)
        Me.lblVersion.Text = "Version 0.0.00000 - Build 0000"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblHyperlink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblHyperlink.Location = New System.Drawing.Point(5, 276)
        Me.lblHyperlink.Size = New System.Drawing.Size(230, 18)
        Me.lblHyperlink.Text = "www.obvomex.example/NauticalCalculator"
        Me.lblHyperlink.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblCopyright1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblCopyright1.Location = New System.Drawing.Point(15, 81)
        Me.lblCopyright1.Size = New System.Drawing.Size(211, 18)
        Me.lblCopyright1.Text = "Copyright © 2004 Obvomex Inc."
        Me.lblCopyright1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAppTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblAppTitle.Location = New System.Drawing.Point(12, 12)
        Me.lblAppTitle.Size = New System.Drawing.Size(216, 26)
        Me.lblAppTitle.Text = "Nautical Calculator"
        Me.lblAppTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(9, 120)
        Me.Label1.Size = New System.Drawing.Size(198, 15)
        Me.Label1.Text = "Disclaimer:"
        Me.lblDisclaimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblDisclaimer.Location = New System.Drawing.Point(12, 141)
        Me.lblDisclaimer.Size = New System.Drawing.Size(216, 126)
        Me.lblDisclaimer.Text = "Although every precaution has been taken to ensure correct results, Obvomex make" & _
            "s no claims as to its accuracy or suitability for navigational purposes. This da" & _
            "ta and the system in which it is being used do not replace the requirement to us" & _
            "e normal and appropriate paper charts for safe navigation."
        Me.lblSerialNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.lblSerialNum.Location = New System.Drawing.Point(5, 63)
        Me.lblSerialNum.Size = New System.Drawing.Size(230, 15)
        Me.lblSerialNum.Text = "Serial Num: 1378-00000-000-00000000"
        Me.lblSerialNum.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(15, 96)
        Me.Label2.Size = New System.Drawing.Size(211, 18)
        Me.Label2.Text = "All rights reserved."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ClientSize = New System.Drawing.Size(240, 293)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblSerialNum)
        Me.Controls.Add(Me.lblDisclaimer)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblAppTitle)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblHyperlink)
        Me.Controls.Add(Me.lblCopyright1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False

    End Sub
End Class
