Option Explicit On
Option Strict Off
Imports System.Collections.Generic
Imports System.Data.OleDb
Imports System.Net
Imports System.Web
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Web.UI
Imports System.Convert
Imports Calendar.DayView
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Drawing.Printing


Partial Public Class frmmenu
    ''' <summary>
    ''' Declared with Dim at class level, so it is private to frmmenu; kept as a String, so nothing
    ''' parses or validates it as a date.
    ''' </summary>
    Dim data_calendario As String
    ''' <summary>
    ''' A Boolean field starts as False until code sets it.
    ''' </summary>
    Private Caricata_pagina_html As Boolean

End Class
