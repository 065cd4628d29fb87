' Declares the public class FRMintemedio with no members, fields or event handlers.
Option Strict Off
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports Syncfusion.Windows.Forms.Grid


Public Class FRMintemedio


End Class
