' Gives the user control a header panel whose events can be handled, and a custom closing event.
Imports Microsoft.Office.Interop.Outlook
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.ComponentModel

Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl

    Private WithEvents pnlFrmHeader As System.Windows.Forms.Panel

    Public Delegate Sub MyClosingEventHandler()

    ''' <summary>
    ''' Handlers take no arguments, so they get no sender or event data.
    ''' </summary>
    Public Event MyClosing As MyClosingEventHandler

End Class
