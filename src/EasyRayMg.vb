Option Explicit On
Option Infer Off
Imports ZedGraph
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports Microsoft.VisualBasic.FileIO
Imports System.IO

'----Beginning from commit 1.1.0 text  descriptions are in english.

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EasyRayMg
    Inherits System.Windows.Forms.Form

    Private num_caratteriRxOnlineAttesi As Integer
    Private carattereaperturaletturaonline As String
    ' This field saves the current record number stored in the backend file
    Private cntrecordsave As Integer
    Private cntmouseclick As Integer

    ' These variables store string information about the measurement location
    Private localitamisura As String
    Private latitudine As String
    Private longitudine As String

    Dim CpmRxOnline As Integer
    ' variable of printing---------------------------------
    Private mPrintBitMap As Bitmap
    '-----------variabili necessarie x database Access------------

    Private myconn As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' An OleDb transaction is tied to the connection that began it. While it is pending, every
    ''' command run on that connection must have its Transaction property set to it, or
    ''' ExecuteNonQuery and ExecuteReader throw InvalidOperationException.
    ''' </summary>
    Private mytransaction As System.Data.OleDb.OleDbTransaction
    '-----------variables for alarms -----------------------------------------------------------------
    Private TitleStrGraphZg1 As String

    'Integer indicating datalogger data or online data are received through the serial is dlgger =1 is online = 0


    ' number of records read from the Datalogger
    ' The alarm threshold in uSv/h is the slider's value times this multiplier
    Private ftmultiplier As Double
    Private SogliaAllarmeUsv As Double

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
