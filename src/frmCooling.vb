' Partial designer form class that declares the form's controls and form-level state, and
' overrides Dispose so the designer's component container is released before the base form is
' disposed.
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmCooling
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents OpenCSV As System.Windows.Forms.OpenFileDialog
    Friend WithEvents mnuImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents panelText As System.Windows.Forms.Panel
    Friend WithEvents panelNetGrowth As System.Windows.Forms.Panel
    Friend WithEvents tempidx As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents temptime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents celsius As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fahrenheit As System.Windows.Forms.DataGridViewTextBoxColumn

    '''Begin Form Variables

#Region "Form Variables"
    Private LoadingForm, PreviousLoading As Boolean

    Private ErrorBuilder As System.Text.StringBuilder

    Private intModelID As Integer

    Private PreviousMessage As String

    Private oCol As DataColumn

    Private oTemperatures As List(Of CoolTemp)

    Private oPTCT As Integer

    Private mErrorDetected As Boolean

    ''' <summary>
    ''' Euler's number cut to nine decimals, so results built on E1 differ slightly from those built
    ''' on Math.E (about 4.6e-10 in the constant itself).
    ''' </summary>
    Const E1 As Double = 2.718281828   'natural log is based on constant e (aka as Euler's number).

    ''' <summary>
    ''' Declared without New, so it stays Nothing until something assigns it.
    ''' </summary>
    Private dicDataRow As Dictionary(Of Integer, Integer)

    Private diSalt As DataInput, diPhosphate As DataInput, diDormantLevel As DataInput
    Private diNitrate As DataInput, diInitialLevel As DataInput
    Private ddIncludeInactivation As DataInput
    Private rdoYes, rdoNo As RadioButton
    Private _bolIncludeInactivation As Boolean

#End Region

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' AndAlso short-circuits, so the container is touched only on an explicit dispose,
            ' never when disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally guarantees base disposal runs even if releasing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
