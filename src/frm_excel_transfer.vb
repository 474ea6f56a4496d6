' Brings Windows Forms into scope for frm_excel_transfer, which declares no members here.
Imports System.Windows.Forms
Public Class frm_excel_transfer

End Class
