' Stand-in for HelpEx, the Pocket PC's help hook, which handed the current topic to the system's
' help viewer when the user asked for help. Here F1 in any window of the program shows the kept
' topic's section of the help file in a plain window.
Imports System.Text.RegularExpressions

Public NotInheritable Class HelpEx
  Private Const WM_KEYDOWN As Integer = &H100
  Private Shared m_cTopic As String = ""
  Private Shared m_objFilter As HelpKeyFilter
  Private Shared m_frmHelp As Form
  Private Shared m_txtHelp As TextBox

  ''' <summary>Starts listening for F1 in every window of the program.</summary>
  Public Shared Sub Run(ByVal frmMain As Form)
    m_objFilter = New HelpKeyFilter()
    Application.AddMessageFilter(m_objFilter)
  End Sub

  ''' <summary>Keeps the topic, a file name and an anchor such as "\Windows\Help.htm#Main".</summary>
  Public Shared Sub SetHelp(ByVal cTopic As String)
    m_cTopic = cTopic
  End Sub

  Public Shared Sub [Exit]()
    Application.RemoveMessageFilter(m_objFilter)
  End Sub

  Private Class HelpKeyFilter
    Implements IMessageFilter

    Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
      If m.Msg = WM_KEYDOWN AndAlso CInt(m.WParam) = Keys.F1 Then
        ShowTopic()
        Return True
      End If
      Return False
    End Function
  End Class

  ''' <summary>
  ''' Shows the text from the topic's anchor to the next anchor, one paragraph a line.
  ''' </summary>
  Private Shared Sub ShowTopic()
    Dim iHash As Integer = m_cTopic.IndexOf("#"c)
    If iHash < 0 Then Exit Sub
    Dim cHtml As String = IO.File.ReadAllText(m_cTopic.Substring(0, iHash))
    Dim iStart As Integer = cHtml.IndexOf("name=""" & m_cTopic.Substring(iHash + 1) & """")
    If iStart < 0 Then Exit Sub
    iStart = cHtml.IndexOf(">", iStart) + 1
    Dim iEnd As Integer = cHtml.IndexOf("<a name=", iStart)
    If iEnd < 0 Then iEnd = cHtml.Length

    Dim cText As String = Regex.Replace(cHtml.Substring(iStart, iEnd - iStart), "\s+", " ")
    cText = Regex.Replace(cText, "</(h\d|p)>", vbCrLf & vbCrLf)
    cText = System.Net.WebUtility.HtmlDecode(Regex.Replace(cText, "<[^>]+>", "")).Trim()
    cText = Regex.Replace(cText, " *\r\n *", vbCrLf)

    If m_frmHelp Is Nothing OrElse m_frmHelp.IsDisposed Then
      m_frmHelp = New Form()
      m_frmHelp.Text = "Help"
      m_frmHelp.ClientSize = New System.Drawing.Size(240, 268)
      m_txtHelp = New TextBox()
      m_txtHelp.Multiline = True
      m_txtHelp.ReadOnly = True
      m_txtHelp.ScrollBars = ScrollBars.Vertical
      m_txtHelp.Dock = DockStyle.Fill
      m_frmHelp.Controls.Add(m_txtHelp)
    End If
    m_txtHelp.Text = cText
    m_frmHelp.Show()
    m_frmHelp.Activate()
  End Sub
End Class
