Namespace DateTimePickerControl

  Public Enum DateTimePickerFormat
    Medium
  End Enum

  ''' <summary>
  ''' The framework's DateTimePicker with the DateFormat the forms set. Medium shows dates as
  ''' dd-MMM-yyyy, the form frmTimer writes them in. Like the device's picker it holds dates only,
  ''' raises CloseUp when its calendar closes and shows the date in its BackColor and ForeColor.
  ''' </summary>
  Public Class DatePicker
    Inherits System.Windows.Forms.DateTimePicker

    Private m_iDateFormat As DateTimePickerFormat
    Private m_bDroppedDown As Boolean

    Public Sub New()
      ' The calendar keeps the time of day of the value it replaces, so the value starts at midnight.
      Value = Date.Today
      AddHandler DropDown, Sub() m_bDroppedDown = True
    End Sub

    Public Property DateFormat() As DateTimePickerFormat
      Get
        DateFormat = m_iDateFormat
      End Get
      Set(ByVal Value As DateTimePickerFormat)
        m_iDateFormat = Value
        Me.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.CustomFormat = "dd-MMM-yyyy"
      End Set
    End Property

    ''' <summary>The framework's picker takes the focus back as its calendar closes.</summary>
    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
      MyBase.OnGotFocus(e)
      If m_bDroppedDown Then
        m_bDroppedDown = False
        OnCloseUp(EventArgs.Empty)
      End If
    End Sub

    ''' <summary>The framework's picker fills the date with the window colour; this paints it over.</summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
      MyBase.OnPaint(e)
      Dim rcDate As Rectangle = ClientRectangle
      rcDate.Width -= SystemInformation.VerticalScrollBarWidth
      rcDate.Inflate(-2, -2)
      Using brBack As New SolidBrush(BackColor), brFore As New SolidBrush(ForeColor),
            sf As New StringFormat With {.LineAlignment = StringAlignment.Center}
        e.Graphics.FillRectangle(brBack, rcDate)
        e.Graphics.DrawString(Text, Font, brFore, rcDate, sf)
      End Using
    End Sub
  End Class

End Namespace
