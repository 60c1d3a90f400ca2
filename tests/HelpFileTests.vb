Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' With no collection attribute, this test only reads files and can run alongside the "ui" tests.
''' </summary>
Public Class HelpFileTests

  <Fact>
  Public Sub ShippedHelpFileHasASectionForEveryTopicTheScreensAskFor()
    Dim cHtml As String = File.ReadAllText(g_cHELP_FNAME)
    Dim acAnchors As New List(Of String)
    ' Every public g_cHELP_ field of modCommon except the file name is a topic, and its value
    ' without its first character is taken as the anchor name.
    For Each fld As FieldInfo In GetType(frmMain).Assembly.GetType("NauticalCalculator.modCommon").GetFields()
      If fld.Name.StartsWith("g_cHELP_") AndAlso fld.Name <> "g_cHELP_FNAME" Then acAnchors.Add(CStr(fld.GetValue(Nothing)).Substring(1))
    Next
    ' The count is pinned, so adding or removing a topic constant makes this test fail until the
    ' number is updated.
    Assert.Equal(15, acAnchors.Count)

    ' The screens pass the file and anchor to HelpEx.SetHelp as literals.
    Dim cSource As String = Path.Combine(Path.GetDirectoryName(New Uri(GetType(frmMain).Assembly.CodeBase).LocalPath), "..", "..", "..", "..", "src")
    For Each cFile As String In Directory.GetFiles(cSource, "*.vb")
      ' Only literal SetHelp("file#anchor") calls match: group 1 is the file part, which has no
      ' quote or #, and group 2 is the anchor. A call built from a variable is not checked.
      For Each m As Match In Regex.Matches(File.ReadAllText(cFile), "SetHelp\(""([^""#]*)#([^""]*)""\)")
        Assert.Equal(g_cHELP_FNAME, m.Groups(1).Value)
        Assert.Contains(m.Groups(2).Value, acAnchors)
      Next
    Next

    For Each cAnchor As String In acAnchors
      ' HelpEx.ShowTopic shows the text from the anchor's closing > up to the next <a name=, so
      ' each anchor must sit in an h2 heading followed by a paragraph with text.
      Dim mSection As Match = Regex.Match(cHtml, "<h2><a name=""" & cAnchor & """></a>[^<]+</h2>\s*<p>[^<]+")
      ' The anchor name is the failure message, so a missing section names itself.
      Assert.True(mSection.Success, cAnchor)
    Next
  End Sub
End Class

<Collection("ui")>
Public Class ContextHelpTests

  <Fact>
  Public Sub F1ShowsTheOpenScreensOwnTopic()
    Dim frmHome As frmMain = Nothing
    Dim frm As Form = OpenScreen("Course to Steer...", frmHome)
    Try
      ActiveAfterWait(frm)
      ' F1 is posted as the key press arrives from the display, a WM_KEYDOWN in the message queue:
      ' Mono's SendKeys sends "{F1}" as the letter P.
      Run(Sub()
            Dim xplatui As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI")
            ' 0x100 is WM_KEYDOWN, the same message that HelpKeyFilter in HelpEx compares against.
            Dim wmKeyDown As Object = [Enum].ToObject(GetType(Form).Assembly.GetType("System.Windows.Forms.Msg"), &H100)
            xplatui.GetMethod("PostMessage", BindingFlags.NonPublic Or BindingFlags.Static, Nothing,
                              {GetType(IntPtr), wmKeyDown.GetType(), GetType(IntPtr), GetType(IntPtr)}, Nothing).
              Invoke(Nothing, {frm.Handle, wmKeyDown, New IntPtr(Keys.F1), IntPtr.Zero})
          End Sub)
      ' The posted key is handled only when the UI thread's message loop reaches it.
      Threading.Thread.Sleep(300)
      Run(Sub()
            ' ShowTopic reuses one help form while it is undisposed, so exactly one form titled
            ' Help is expected.
            Dim frmHelp As Form = Application.OpenForms.Cast(Of Form).Single(Function(f) f.Text = "Help")
            ' ShowTopic turns </h2> into a line break and trims spaces around line breaks, so the
            ' text starts with the heading followed by CRLF.
            Assert.StartsWith("Course to Steer" & vbCrLf, frmHelp.Controls(0).Text)
            ' Close disposes the modeless form, so the next F1 makes a new one.
            frmHelp.Close()
          End Sub)
    Finally
      Close(frmHome)
    End Try
  End Sub
End Class
