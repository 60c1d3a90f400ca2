' Shows the application title, the assembly version and a serial number derived from the product
' key stored under the current user's registry. It also reapplies the colour scheme when it has
' changed and outlines two labels when painted.
Option Compare Text
Option Explicit On
Option Strict On

Public Class frmAbout

    ''' <summary>
    ''' Starting at g_iCOLOUR_NONE makes the first load apply colours whenever any other scheme
    ''' index is selected.
    ''' </summary>
    Private m_iCurrentColourIndex As Integer = g_iCOLOUR_NONE            'Current colour scheme

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub About_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cPK As String
        Dim cSerialNumber As String
        Dim reg As OpenNETCF.Win32.RegistryKey
        Dim objPKCheck As clsPKCheck

        Me.Text = g_cAPP_TITLE
        lblAppTitle.Text = g_cAPP_TITLE
        If Me.m_iCurrentColourIndex <> g_iColourSelectionIndex Then
            Me.m_iCurrentColourIndex = g_iColourSelectionIndex
            modCommon.SetColours(Me)
        End If

        Dim getVers As System.Version = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version
        lblVersion.Text = "Version " & getVers.Major.ToString() & "." & getVers.Minor.ToString & "." & getVers.Revision.ToString & " - Build " & getVers.Build.ToString
        getVers = Nothing 'we don't need this anymore so get rid of the ref

        cPK = ""
        cSerialNumber = "(Not registered)"

        'Read the product key from the registry
        reg = OpenNETCF.Win32.Registry.CurrentUser.OpenSubKey("Software\Obvomex\NautCalc", False)
        ' A missing key or an empty PRK value leaves the text "(Not registered)".
        If Not reg Is Nothing Then    'If the key is not found, then certainly it hasn't been registered... ;-)
            cPK = CStr(reg.GetValue("PRK", ""))
            reg.Close()
            If cPK <> "" Then    'Get the serial number
                objPKCheck = New clsPKCheck
                ' This gives "(Unknown)" unless the stored key is 24 characters long once dashes
                ' and spaces are removed.
                cSerialNumber = objPKCheck.GetSerialNumber(1378, cPK)
                objPKCheck = Nothing
            End If
        End If
        lblSerialNum.Text = "Serial Num: " & cSerialNumber
        Cursor.Current = Cursors.Default
        HelpEx.SetHelp(g_cHELP_FNAME & g_cHELP_MAIN)
    End Sub

    Private Sub frmAbout_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        g_frmAbout = Nothing
    End Sub

    Private Sub frmAbout_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        'Draw a border around the title and the disclaimer
        Dim drawingPen As New Pen(g_clrColourButton)

        With lblAppTitle
            ' The title box extends 6 pixels past each side and 1 above, while the disclaimer box
            ' extends 6 pixels on every side.
            e.Graphics.DrawRectangle(drawingPen, .Left - 6, .Top - 1, .Width + 12, .Height + 1)
        End With

        With lblDisclaimer
            e.Graphics.DrawRectangle(drawingPen, .Left - 6, .Top - 6, .Width + 12, .Height + 12)
        End With

        drawingPen.Dispose()
    End Sub
End Class
