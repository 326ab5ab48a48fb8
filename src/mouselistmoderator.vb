' Holds the state of the mouselistmoderator form: motoric scores as Double values, weight,
' incontinence and behavior criteria and their cumulative counts as Integer values, text values
' paired with integer ids, two database path strings and the designer component container.
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports System.Windows
Imports ClosedXML.Excel
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class mouselistmoderator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The motoric scores are the only criteria stored as Double, so fractional scores are kept,
    ''' while the weight, incontinence and behavior values below are whole numbers.
    ''' </summary>
    Private critMotoricScore As Double
    Private CumMotoricScore As Double
    Private CumCritMotoricScore As Double
    Private CritMotoricScoreRam As Double
    Private CumMotoricScoreRam As Double
    Private CumCritMotoricScoreRam As Double
    Private CritWeight As Integer
    Private CritIncontinence As Integer
    Private critBehavior As Integer
    Private CritWeightRam As Integer
    Private CritIncontinenceRam As Integer
    Private CritBehaviorRam As Integer
    Private CumMotoricScoreDaysRam As Integer
    Private CumWeightDaysRam As Integer
    Private CumWeightRam As Integer
    Private CumIncontinenceDaysRam As Integer
    Private CumIncontinenceRam As Integer
    Private CumBehaviorDaysRam As Integer
    Private CumBehaviorRam As Integer
    Private CumCritIDRam As Integer
    Private CumCritWeightRam As Integer
    Private CumCritIncontinenceRam As Integer
    Private CumCritBehaviorRam As Integer
    ''' <summary>
    ''' Most text fields here have a matching Integer id field below, such as ProcedureRam with
    ''' ProcedureIDRam; MaxMiceNumberRam is held as a String and has no id field.
    ''' </summary>
    Private LicenseNumberRam As String
    Private SubprojectRam As String
    Private MaxMiceNumberRam As String
    Private ProcedureRam As String
    Private GenotypeRam As String
    Private AnalgesiaRam As String
    Private AnasthesiaRam As String
    Private UserRam As String
    Private TerminationRam As String
    Private LicenseIDRam As Integer
    Private SubprojectIDRam As Integer
    Private ProcedureIDRam As Integer
    Private GenotypeIDRam As Integer
    Private GenModRam As Integer
    Private AnalgesiaIDRam As Integer
    Private AnasthesiaIDRam As Integer
    Private UserIDRam As Integer
    Private TerminationIDRam As Integer
    ''' <summary>
    ''' The license and user ids copied by the edit menus, so a click on another row before Update
    ''' does not change which row is saved.
    ''' </summary>
    Private EditLicenseIDRam As Integer
    Private EditUserIDRam As Integer

    ''' <summary>
    ''' These are two separate String fields, so setting one leaves the other unchanged.
    ''' </summary>
    Private DB_Path_Input As String
    Private DB_Path As String

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

End Class
