' Contributes to the frmStudentMaster form class by importing data-access and drawing namespaces
' and declaring one public label field.
#Region "Namespace"
Imports BL
Imports System
Imports DL
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Drawing.Font
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing

#End Region

Partial Public Class frmStudentMaster
    Inherits System.Windows.Forms.Form

#Region "Form Designer Generated Code"

    ''' <summary>
    ''' WithEvents lets methods in this class bind to the label's events through Handles clauses.
    ''' </summary>
    Public WithEvents lblRemarks As System.Windows.Forms.Label

#End Region


End Class
