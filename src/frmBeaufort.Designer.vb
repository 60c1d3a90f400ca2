Partial Public Class frmBeaufort
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents optOnLand As System.Windows.Forms.RadioButton
    Friend WithEvents optAtSea As System.Windows.Forms.RadioButton
    Friend WithEvents lblCharacteristic As System.Windows.Forms.Label
    Friend WithEvents lblForce As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.optOnLand = New System.Windows.Forms.RadioButton()
        Me.optAtSea = New System.Windows.Forms.RadioButton()
        Me.lblForce = New System.Windows.Forms.Label()
        Me.lblCharacteristic = New System.Windows.Forms.Label()
        '
        'lblHeading
        '
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblHeading.Location = New System.Drawing.Point(8, 3)
        Me.lblHeading.Size = New System.Drawing.Size(225, 18)
        Me.lblHeading.Text = "Beaufort Scale"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'optOnLand
        '
        Me.optOnLand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular)
        Me.optOnLand.Location = New System.Drawing.Point(165, 225)
        Me.optOnLand.Size = New System.Drawing.Size(66, 15)
        Me.optOnLand.Text = "On Land"
        '
        'optAtSea
        '
        Me.optAtSea.Checked = True
        Me.optAtSea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular)
        Me.optAtSea.Location = New System.Drawing.Point(105, 225)
        Me.optAtSea.Size = New System.Drawing.Size(57, 15)
        Me.optAtSea.Text = "At Sea"
        '
        'lblForce
        '
        Me.lblForce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblForce.Location = New System.Drawing.Point(9, 225)
        Me.lblForce.Size = New System.Drawing.Size(84, 15)
        Me.lblForce.Text = "Force X"
        '
        'lblCharacteristic
        '
        Me.lblCharacteristic.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lblCharacteristic.Location = New System.Drawing.Point(8, 249)
        Me.lblCharacteristic.Size = New System.Drawing.Size(225, 15)
        '
        'frmBeaufort
        '
        Me.ClientSize = New System.Drawing.Size(240, 293)
        Me.Controls.Add(Me.lblCharacteristic)
        Me.Controls.Add(Me.lblForce)
        Me.Controls.Add(Me.optAtSea)
        Me.Controls.Add(Me.optOnLand)
        Me.Controls.Add(Me.lblHeading)
        Me.MaximizeBox = False
        Me.MinimizeBox = False

    End Sub

End Class
