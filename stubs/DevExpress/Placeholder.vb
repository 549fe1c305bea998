' Stand-in for the DevExpress WinForms controls (see README): plain Windows Forms underneath.
Namespace DevExpress.Utils
End Namespace
