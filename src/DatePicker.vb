Namespace DateTimePickerControl

  Public Enum DateTimePickerFormat
    Medium
  End Enum

  ''' <summary>
  ''' The framework's DateTimePicker with the DateFormat the forms set. Medium shows dates as
  ''' dd-MMM-yyyy, the form frmTimer writes them in.
  ''' </summary>
  Public Class DatePicker
    Inherits System.Windows.Forms.DateTimePicker

    Private m_iDateFormat As DateTimePickerFormat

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
  End Class

End Namespace
