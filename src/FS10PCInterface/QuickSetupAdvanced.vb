Namespace FS10PCInterface
' QuickSetupNotes' HOME disposes this form; nothing else uses it.
Public Class QuickSetupAdvanced
    Inherits System.Windows.Forms.Form
End Class
End Namespace
