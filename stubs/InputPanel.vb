' Stand-in for Microsoft.WindowsCE.Forms.InputPanel, the Pocket PC's on-screen keyboard (SIP).
' A desktop has a real keyboard, so Enabled is only kept.
Namespace Microsoft.WindowsCE.Forms

  Public Class InputPanel
    Inherits System.ComponentModel.Component

    Public Property Enabled As Boolean
  End Class

End Namespace
