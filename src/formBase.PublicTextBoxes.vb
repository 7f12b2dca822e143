' Declares two public WithEvents text boxes, so Handles clauses can bind their events.
Imports System.IO.Ports

Partial Public Class formBase
    Inherits System.Windows.Forms.Form
    Public WithEvents txtlbk7 As System.Windows.Forms.TextBox
    Public WithEvents txtlbk6 As System.Windows.Forms.TextBox
End Class
