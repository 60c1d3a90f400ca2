Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs every test step on one thread with a message loop, as the program runs, and answers the
''' message boxes that the program shows, recording their text.
''' </summary>
Public Module Ui
  Private m_ctlInvoker As Control
  Private ReadOnly m_lock As New Object

  Public Sub Run(ByVal action As Action)
    SyncLock m_lock
      If m_ctlInvoker Is Nothing Then
        Dim ready As New ManualResetEvent(False)
        Dim thread As New Thread(Sub()
                                   m_ctlInvoker = New Control()
                                   m_ctlInvoker.CreateControl()
                                   Dim h As IntPtr = m_ctlInvoker.Handle
                                   ready.Set()
                                   Application.Run()
                                 End Sub)
        thread.IsBackground = True
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        ready.WaitOne()
      End If
    End SyncLock
    m_ctlInvoker.Invoke(action)
  End Sub

  ''' <summary>
  ''' Runs the action and answers each message box it shows with the next of the answers (the last
  ''' one repeats). Returns the texts of the boxes shown, in order.
  ''' </summary>
  Public Function Answering(ByVal action As Action, ByVal ParamArray answers() As DialogResult) As List(Of String)
    Dim texts As New List(Of String)
    Run(Sub()
          Dim tmr As New System.Windows.Forms.Timer()
          tmr.Interval = 50
          AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms
                                   If frm.GetType().Name = "MessageBoxForm" AndAlso frm.Visible Then
                                     Dim fld As FieldInfo = frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                     texts.Add(CStr(fld.GetValue(frm)))
                                     frm.DialogResult = answers(Math.Min(texts.Count, answers.Length) - 1)
                                     Exit For
                                   End If
                                 Next
                               End Sub
          tmr.Start()
          Try
            action()
          Finally
            tmr.Stop()
            tmr.Dispose()
          End Try
        End Sub)
    Return texts
  End Function
  ''' <summary>Reads a private field of a form or class.</summary>
  Public Function Field(Of T)(ByVal obj As Object, ByVal name As String) As T
    Return CType(obj.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(obj), T)
  End Function

  ''' <summary>Calls a private method of a form.</summary>
  Public Function Calls(ByVal obj As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
    Return obj.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(obj, args)
  End Function
  ''' <summary>The active form, once the window manager has made the given form active or 2 s have passed.</summary>
  Public Function ActiveAfterWait(ByVal expected As Form) As Form
    Dim found As Form = Nothing
    Dim dtEnd As Date = Now.AddSeconds(2)
    Do
      Thread.Sleep(50)
      Run(Sub() found = Form.ActiveForm)
    Loop Until found Is expected OrElse Now > dtEnd
    Return found
  End Function
End Module
