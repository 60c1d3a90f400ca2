' Stand-in for HelpEx, the Pocket PC's help hook that handed the current topic to the system's
' help viewer. Here it only keeps the topic.
Public NotInheritable Class HelpEx
  Private Shared m_cTopic As String = ""

  Public Shared Sub Run(ByVal frmMain As Form)
  End Sub

  Public Shared Sub SetHelp(ByVal cTopic As String)
    m_cTopic = cTopic
  End Sub

  Public Shared Sub [Exit]()
  End Sub
End Class
