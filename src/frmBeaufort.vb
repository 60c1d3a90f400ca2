' Draws a Beaufort wind-force table on the form and lets the user pick a force by clicking or
' dragging over its row, then shows the matching sea or land description below the table. Load
' works out the row positions in m_asRow and two rectangles: m_rectBorder around the detail area,
' and m_rectLines, a narrow strip down the left edge. The mouse handlers turn the pointer's y into
' a row index in m_iSpecNum and invalidate only m_rectLines. Paint redraws the whole table unless
' its clip is exactly that strip, and in both cases it then calls ShowCharacteristic.
' ShowCharacteristic fills the labels and draws the connector from the selected row to the border.
Option Strict On
Option Explicit On
Option Compare Text

Public Class frmBeaufort

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Form & Control Event Routines "

    Private Sub frmBeaufort_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = g_cAPP_TITLE

        Dim i As Integer = 0

        ' Row i starts at 41 + 12*i, so force 0 is at 41 and force 12 at 185. Entry 13 is 185 + 12
        ' + 3 = 200; it closes the force 12 band and is also the top of the detail border.
        m_asRow(0) = m_sFirstRow
        For i = 1 To 12
            m_asRow(i) = m_asRow(i - 1) + m_sRowHeight
        Next i
        m_asRow(13) = m_asRow(12) + m_sRowHeight + 3

        ' Puts the force label and the two options 5 px below the table (y 205), and stretches the
        ' characteristic label down to 3 px short of the form height.
        With lblForce
            .Top = CInt(m_asRow(13) + 5)
            optAtSea.Top = .Top
            optOnLand.Top = .Top
            lblCharacteristic.Top = .Top + .Height + 3
            lblCharacteristic.Height = Me.Height - lblCharacteristic.Top - 3
        End With

        ' The border starts at the bottom of the table (y 200) and reaches the bottom of
        ' lblCharacteristic, so it encloses the force label, the options and the description.
        m_rectBorder = New Rectangle(5, CInt(m_asRow(13)), 228, lblCharacteristic.Top + lblCharacteristic.Height - CInt(m_asRow(13)))
        ' The strip is x 5 to 14 and y 41 to 200, covering every row band. Invalidating only this
        ' area tells Paint to skip the table redraw.
        m_rectLines = New Rectangle(5, CInt(m_asRow(0)), 10, CInt(m_asRow(13) - m_asRow(0)))

    End Sub

    Private Sub frmBeaufort_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        ' Colours are reapplied only when the global selection has changed since this form last
        ' took them. The field starts at g_iCOLOUR_NONE, so the first activation applies colours
        ' unless the global index also holds that value.
        If m_iCurrentColourIndex <> g_iColourSelectionIndex Then
            m_iCurrentColourIndex = g_iColourSelectionIndex
            SetColours(Me)
        End If

        'set up the help file and topic for this form
        HelpEx.SetHelp(g_cHELP_FNAME & g_cHELP_BEAUFORT)

    End Sub


    Dim m_iCurrentColourIndex As Integer = g_iCOLOUR_NONE

    Private Sub frmBeaufort_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        Dim pen As Pen
        Dim brush As SolidBrush
        Dim strBuf As String
        Dim dValue As Double
        Dim fnt As Font
        Dim iRow As Integer
        Dim sForceLeft As Single, sKnotsLeft As Single
        Dim sDescLeft As Single, sWavesLeft As Single
        Dim sForceWidth As Single, sKnotsWidth As Single
        Dim sDescWidth As Single, sWavesWidth As Single
        Dim sy As Single
        Dim szText As SizeF

        Try

            ' An invalidation of exactly m_rectLines comes from a selection or option change, so
            ' the static table is left alone. Any other clip, including a larger combined region,
            ' repaints the headings, rows and border.
            If Not e.ClipRectangle.Equals(m_rectLines) Then

                Cursor.Current = Cursors.WaitCursor

                pen = New Pen(g_clrColourForeGround)

                With lblHeading
                    e.Graphics.DrawLine(pen, .Left, .Top + .Height, .Left + .Width, .Top + .Height)
                End With

                pen.Dispose()
                pen = New Pen(g_clrColourButton)

                With e.Graphics
                    fnt = New Font("Microsoft Sans Serif", 8.0!, FontStyle.Regular)
                    brush = New SolidBrush(g_clrColourForeGround)

                    'show headings, calculate respective "cell" location offsets
                    sy = 26
                    ' Headings sit at y 26. Each column starts where the previous heading ends
                    ' plus a 10 px gap, or 15 px before the waves column, so column widths follow
                    ' the measured heading text.
                    sForceLeft = 10 '// padding

                    strBuf = "Force"
                    szText = .MeasureString(strBuf, fnt)
                    sForceWidth = szText.Width
                    .DrawString(strBuf, fnt, brush, sForceLeft, sy)
                    ' The underline goes 1 px below the measured text height, across the heading's
                    ' width only.
                    iRow = CInt(sy + szText.Height + 1)
                    .DrawLine(pen, CInt(sForceLeft), iRow, CInt(CInt(sForceLeft) + sForceWidth), iRow)

                    strBuf = "Knots"
                    sKnotsLeft = sForceLeft + sForceWidth + 10
                    szText = .MeasureString(strBuf, fnt)
                    sKnotsWidth = szText.Width
                    .DrawString(strBuf, fnt, brush, sKnotsLeft, sy)
                    iRow = CInt(sy + szText.Height + 1)
                    .DrawLine(pen, CInt(sKnotsLeft), iRow, CInt(CInt(sKnotsLeft) + sKnotsWidth), iRow)

                    sDescLeft = sKnotsLeft + sKnotsWidth + 10
                    strBuf = "Description"
                    szText = .MeasureString(strBuf, fnt)
                    sDescWidth = szText.Width
                    .DrawString(strBuf, fnt, brush, sDescLeft, sy)
                    iRow = CInt(sy + szText.Height + 1)
                    .DrawLine(pen, CInt(sDescLeft), iRow, CInt(CInt(sDescLeft) + sDescWidth), iRow)

                    sWavesLeft = sDescLeft + sDescWidth + 15
                    strBuf = "Waves / Max (ft)"
                    szText = .MeasureString(strBuf, fnt)
                    sWavesWidth = szText.Width
                    .DrawString(strBuf, fnt, brush, sWavesLeft, sy)
                    iRow = CInt(sy + szText.Height + 1)
                    .DrawLine(pen, CInt(sWavesLeft), iRow, CInt(CInt(sWavesLeft) + sWavesWidth), iRow)

                    ' Choose is 1-based, hence dValue + 1. For force 3, Choose(4, ...) gives
                    ' "7-10", "Gentle Breeze" and "2 / 3", all drawn at m_asRow(3) = 77.
                    For dValue = 0 To 12
                        '// center the force number in its column
                        strBuf = dValue.ToString()
                        szText = .MeasureString(strBuf, fnt)
                        ' Centres the text in its column: x = column left + (heading width - text
                        ' width) / 2. The description column is drawn left-aligned instead.
                        .DrawString(strBuf, fnt, brush, sForceLeft + (sForceWidth - szText.Width) / 2, m_asRow(CInt(dValue)))

                        strBuf = CStr(Choose(dValue + 1, "0-1", "1-3", "4-6", "7-10", "11-16", "17-21", "22-27", "28-33", "34-40", "41-47", "48-55", "56-63", "64+"))
                        szText = .MeasureString(strBuf, fnt)
                        .DrawString(strBuf, fnt, brush, sKnotsLeft + (sKnotsWidth - szText.Width) / 2, m_asRow(CInt(dValue)))

                        strBuf = CStr(Choose(dValue + 1, "Calm", "Light Air", "Light Breeze", "Gentle Breeze", "Moderate Breeze", "Fresh Breeze", "Strong Breeze", "Near Gale", "Gale", "Severe Gale", "Storm", "Violent Storm", "Hurricane"))
                        .DrawString(strBuf, fnt, brush, sDescLeft, m_asRow(CInt(dValue)))

                        strBuf = CStr(Choose(dValue + 1, "0 / 0", ".3 / .3", ".7 / 1", "2 / 3", "3 / 5", "7 / 8", "10 / 13", "13 / 18", "18 / 25", "23 / 33", "30 / 41", "38 / 52", "46+"))
                        szText = .MeasureString(strBuf, fnt)
                        .DrawString(strBuf, fnt, brush, sWavesLeft + (sWavesWidth - szText.Width) / 2, m_asRow(CInt(dValue)))
                    Next dValue

                    e.Graphics.DrawRectangle(pen, m_rectBorder)
                End With
                pen.Dispose()
                fnt.Dispose()
                brush.Dispose()
                Cursor.Current = Cursors.Default

            End If

            ' Runs on every paint, partial or full, so the labels and the connector always match
            ' m_iSpecNum and the current option.
            ShowCharacteristic()

        Catch ex As Exception

            ' Restores the cursor the try block may have set and reports the error instead of
            ' letting the paint handler throw.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, g_cAPP_TITLE)

        End Try

    End Sub

#Region " Formatting Constants "

    ''' <summary>
    ''' Layout values that Load uses to build m_asRow: y of the first row and the pitch between
    ''' rows.
    ''' </summary>
    Dim m_sFirstRow As Single = 41
    Dim m_sRowHeight As Single = 12

#End Region

#Region " Form Variables "

    ''' <summary>
    ''' Fourteen entries, 0 to 13: the tops of the bands for forces 0 to 12, plus a closing bound,
    ''' so index i + 1 is valid for every force.
    ''' </summary>
    Dim m_asRow(13) As Single
    ''' <summary>
    ''' Selected force, 0 to 12. It is used directly as an index into m_asRow, so it must stay in
    ''' that range.
    ''' </summary>
    Dim m_iSpecNum As Integer = 0
    ''' <summary>
    ''' Set on any button press, so MouseMove tracks the selection only while a button is held.
    ''' </summary>
    Dim m_bMouseDown As Boolean = False
    Dim m_rectBorder As Rectangle
    Dim m_rectLines As Rectangle

#End Region

    Private Sub frmBeaufort_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        g_frmBeaufort = Nothing
    End Sub

    Private Sub frmBeaufort_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown

        Dim i As Integer

        m_bMouseDown = True

        For i = 0 To 12
            ' The bounds are strict, so a y exactly on a band boundary, above 41 or at or below
            ' 200 leaves the selection unchanged. For example, y = 60 lies between 53 and 65 and
            ' selects force 1.
            If e.Y > m_asRow(i) And e.Y < m_asRow(i + 1) Then
                If m_iSpecNum <> i Then

                    m_iSpecNum = i
                    ' Repaints only the strip, and only when the selection changes; the old
                    ' connector is erased and ShowCharacteristic draws the new one during Paint.
                    Invalidate(m_rectLines)

                End If

                Exit For

            End If
        Next i

    End Sub

    Private Sub frmBeaufort_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove

        Dim i As Integer

        If m_bMouseDown Then

            ' Skips the scan while the pointer is still inside the current band, boundaries
            ' included, so the common case of small moves costs nothing.
            If e.Y < m_asRow(m_iSpecNum) Or e.Y > m_asRow(m_iSpecNum + 1) Then

                For i = 0 To 12
                    If e.Y > m_asRow(i) And e.Y < m_asRow(i + 1) Then
                        If m_iSpecNum <> i Then

                            m_iSpecNum = i
                            Invalidate(m_rectLines)

                        End If

                        Exit For

                    End If
                Next i

            End If

        End If

    End Sub

    Private Sub frmBeaufort_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp

        ' Ends drag tracking; further moves no longer change the selection.
        m_bMouseDown = False

    End Sub

    Private Sub optAtSea_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAtSea.CheckedChanged

        ' Nothing in the table depends on the option, so invalidating the strip is enough. The
        ' Paint it triggers runs ShowCharacteristic, which reads optAtSea.Checked again.
        Invalidate(m_rectLines)

    End Sub

#End Region

#Region " General Routines "

    Private Sub ShowCharacteristic()

        '// display the characteristic
        Dim strCharacteristic As String = Nothing

        ' The sea texts are used when optAtSea is checked and the land texts otherwise. Both are
        ' chosen by m_iSpecNum.
        If optAtSea.Checked Then
            Select Case m_iSpecNum
                Case 0 : strCharacteristic = "Sea like a mirror."
                Case 1 : strCharacteristic = "Ripple with the appearance of scales are formed, but without foam crests."
                Case 2 : strCharacteristic = "Small wavelets, still short, but more pronounced. Crests have a glassy appearance and do not break."
                Case 3 : strCharacteristic = "Large wavelets. Crests begin to break. Foam of glassy appearance. Perhaps scattered white horses."
                Case 4 : strCharacteristic = "Small waves, becoming larger; fairly frequent white horses."
                Case 5 : strCharacteristic = "Moderate waves, taking a more pronounced long form; many white horses are formed. Chance of some spray."
                Case 6 : strCharacteristic = "Large waves begin to form; the white foam crests are more extensive everywhere. Probably some spray."
                Case 7 : strCharacteristic = "Sea heaps up and white foam from breaking waves begins to be blown in streaks along the direction of the wind."
                Case 8 : strCharacteristic = "Moderately high waves of greater length; edges of crests begin to break into spindrift. The foam is blown in well-marked streaks along the direction of the wind."
                Case 9 : strCharacteristic = "High waves. Dense streaks of foam along the direction of the wind. Crests of waves begin to topple, tumble and roll over. Spray may affect visibility."
                Case 10 : strCharacteristic = "Very high waves with long overhanging crests. The resulting foam, in great patches, is blown in dense white streaks along the direction of the wind. On the whole the surface of the sea takes on a white appearance. The 'tumbling' of the sea becomes heavy and shock-like. Visibility affected."
                Case 11 : strCharacteristic = "Exceptionally high waves (small and medium size ships might be for a time lost to view behind the waves). The sea is completely covered with long white patches of foam lying along the direction of the wind. Everywhere the edges of the wave crests are blown into froth. Visibility affected."
                Case 12 : strCharacteristic = "The air is filled with foam and spray. Sea completely white with driving spray; visibility very seriously affected."
            End Select

        Else

            Select Case m_iSpecNum
                Case 0 : strCharacteristic = "Calm; smoke rises vertically."
                Case 1 : strCharacteristic = "Direction of wind shown by smoke drift, but not by wind vanes."
                Case 2 : strCharacteristic = "Wind felt on face; leaves rustle; ordinary vanes moved by wind."
                Case 3 : strCharacteristic = "Leaves and small twigs in constant motion; wind extends light flag."
                Case 4 : strCharacteristic = "Raises dust and loose paper; small branches are moved."
                Case 5 : strCharacteristic = "Small trees in leaf begin to sway; crested wavelets form on inland waters."
                Case 6 : strCharacteristic = "Large branches in motion; whistling heard in telegraph wires; umbrellas used with difficulty."
                Case 7 : strCharacteristic = "Whole trees in motion; inconvenience felt when walking against the wind."
                Case 8 : strCharacteristic = "Breaks twigs off trees; generally impedes progress."
                Case 9 : strCharacteristic = "Slight structural damage occurs (chimney pots and slates removed)."
                Case 10 : strCharacteristic = "Seldom experienced inland; trees uprooted; considerable structural damage occurs."
                Case 11 : strCharacteristic = "Very rarely experienced; accompanied by wide spread damage."
                Case 12 : strCharacteristic = "Violence and destruction."
            End Select
        End If

        lblForce.Text = "Force " & m_iSpecNum.ToString()
        lblCharacteristic.Text = strCharacteristic

        Dim pen As Pen
        Dim iLeft As Integer
        Dim iLine As Integer
        pen = New Pen(g_clrColourButton)
        With CreateGraphics()
            iLeft = m_rectLines.Left
            ' The connector sits at the middle of the selected band. For force 3 that is 77 + (89
            ' - 77) / 2 = 83.
            iLine = CInt(m_asRow(m_iSpecNum) + ((m_asRow(m_iSpecNum + 1) - m_asRow(m_iSpecNum)) / 2))
            ' Draws a stub across the strip (x 5 to 14), then a vertical line from that row down
            ' to the border top at y 200, joining the row to the detail box.
            .DrawLine(pen, iLeft, iLine, iLeft + m_rectLines.Width - 1, iLine)
            .DrawLine(pen, iLeft, iLine, iLeft, m_rectBorder.Top)
            ' Graphics from CreateGraphics belongs to this method, so it is disposed here once
            ' both lines are drawn.
            .Dispose()
        End With
        pen.Dispose()

    End Sub

#End Region

End Class
