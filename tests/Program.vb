Imports System.IO

''' <summary>
''' Starts frmMain as the program does, from a state that a test chooses: a new user's (no trial
''' start date, no settings) or the one the last start left. The trial start date that was there
''' before the tests is put back when the run ends.
''' </summary>
Public Module Program
  Public Const TrialFile As String = "/Windows/1378.dat"
  Private m_cSavedTrial As String = Nothing
  Private m_bSaved As Boolean = False

  Public Sub NewUser()
    If Not m_bSaved Then
      If File.Exists(TrialFile) Then m_cSavedTrial = File.ReadAllText(TrialFile)
      AddHandler AppDomain.CurrentDomain.DomainUnload, AddressOf RestoreTrial
      m_bSaved = True
    End If
    ' The screens are hidden first and the focus let go, because a screen writes its settings to
    ' the key as it deactivates.
    Run(Sub() GoToForm(g_iFORM_MAIN))
    ActiveAfterWait(Nothing)
    File.Delete(TrialFile)
    Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("Software\Obvomex", False)
  End Sub

  Private Sub RestoreTrial(ByVal sender As Object, ByVal e As EventArgs)
    If m_cSavedTrial IsNot Nothing Then File.WriteAllText(TrialFile, m_cSavedTrial) Else File.Delete(TrialFile)
  End Sub

  ''' <summary>Shows a new frmMain, answering its start prompts; returns the form and the prompts shown.</summary>
  Public Function Start(ByRef prompts As List(Of String), ByVal ParamArray answers() As DialogResult) As frmMain
    Dim frm As frmMain = Nothing
    prompts = Answering(Sub()
                          frm = New frmMain()
                          frm.Show()
                        End Sub, If(answers.Length = 0, {DialogResult.No}, answers))
    Return frm
  End Function

  Public Sub Close(ByVal frm As Form)
    Run(Sub() frm.Close())
  End Sub

  ''' <summary>The form GoToForm showed last, other than frmMain.</summary>
  Public Function Shown() As Form
    Dim found As Form = Nothing
    Run(Sub()
          For Each frm As Form In Application.OpenForms
            If frm.Visible AndAlso Not TypeOf frm Is frmMain AndAlso frm.GetType().Name <> "MessageBoxForm" Then found = frm
          Next
        End Sub)
    Return found
  End Function

  ''' <summary>The Computations item of a form with the given text.</summary>
  Public Function CalcItem(ByVal frm As Form, ByVal cText As String) As MenuItem
    For Each mi As MenuItem In frm.Menu.MenuItems(0).MenuItems
      If mi.Text = cText Then Return mi
    Next
    Return Nothing
  End Function
End Module

Public Module Screens
  ''' <summary>Starts the program as a new user and opens a screen from the Computations menu.</summary>
  Public Function OpenScreen(ByVal cItem As String, ByRef frmHome As frmMain) As Form
    Dim prompts As List(Of String) = Nothing
    NewUser()
    frmHome = Start(prompts)
    Dim frm As frmMain = frmHome
    Run(Sub() CalcItem(frm, cItem).PerformClick())
    Return Shown()
  End Function

  ''' <summary>Minutes past midnight of a time shown as hhmm, with any day suffix.</summary>
  Public Function Minutes(ByVal cText As String) As Integer
    Return CInt(cText.Substring(0, 2)) * 60 + CInt(cText.Substring(2, 2))
  End Function
End Module
