' Checks a value entered in a grid cell against the neighbouring rows so that the time column
' never decreases from one row to the next. The caller creates the object with the row index and
' column name, sets RowAbove and RowBelow to the adjacent grid rows, and then calls ValidateData.
' When ValidateData returns False, Erorrshow holds the message to display. Option Compare Text
' makes the column-name tests case-insensitive, so "TempTime" is treated like "temptime".
Option Compare Text
Imports System.Windows.Forms
Public Class ValidateDatagrid

    Private mTotalRows As Integer = 0
    Private mRowSelected As Integer
    Private mColumnName As String
    Private mCurrentRow As DataGridViewRow = Nothing
    Private mRowAbove As DataGridViewRow = Nothing
    Private mRowBelow As DataGridViewRow = Nothing
    Private mErorrshow As String

    Public Sub New(ByVal iRow As Integer, ByVal mName As String)
        mRowSelected = iRow
        mColumnName = mName
    End Sub

    Public Function ValidateData(ByVal eValue As Object) As Boolean

        ' Cleared on every call, so the message always describes the latest check only.
        mErorrshow = String.Empty

        ' The conversion happens before the column test, so a value that cannot become a Double
        ' throws to the caller, even for columns that are not checked.
        Dim oTemp As Double = CType(eValue, Double)

        ' Only the temptime column is checked; a value in any other column is accepted.
        If mColumnName <> "temptime" Then

            Return True
        Else
            'Temperature Check  
            Try
                ' With both neighbours present, the value must lie between them, bounds included.
                ' For example, neighbours of 10 and 20 accept 10, 15 or 20 and reject 25.
                If Not mRowBelow Is Nothing AndAlso Not mRowAbove Is Nothing Then

                    If oTemp < mRowAbove.Cells(mColumnName).Value OrElse oTemp > mRowBelow.Cells(mColumnName).Value Then
                        mErorrshow = "Invalid " & ColumnError & " value! Check temperature cannot be greater or less than temperatures between."
                        Return (False)
                    End If
                Else
                    ' A row with only a row below gets only the upper bound; a row with only a row
                    ' above gets only the lower bound. A row with no neighbours set passes without
                    ' any check.
                    If Not mRowBelow Is Nothing And mRowAbove Is Nothing Then
                        If oTemp > mRowBelow.Cells(mColumnName).Value Then
                            mErorrshow = "Invalid " & ColumnError & " value! Check temperature cannot greater than next temperature available."
                            Return (False)
                        End If

                    Else
                        If Not mRowAbove Is Nothing And mRowBelow Is Nothing Then
                            If oTemp < mRowAbove.Cells(mColumnName).Value Then
                                mErorrshow = "Invalid " & ColumnError & " value! Check temperature cannot lesser than previous temperature available."
                                Return (False)
                            End If

                        End If


                    End If

                End If


            Catch ex As Exception

            End Try


            Return True
        End If

    End Function

    Public Property Row() As Integer
        Get
            Return (mRowSelected)
        End Get
        Set(ByVal value As Integer)
            mRowSelected = value
        End Set
    End Property

    Public Property TotalRows() As Integer
        Get
            Return (mTotalRows)
        End Get
        Set(ByVal value As Integer)
           mTotalRows = value
        End Set
    End Property

    Public Property ColumnName() As String
        Get
            Return (mColumnName)
        End Get
        Set(ByVal value As String)
            mColumnName = value
        End Set
    End Property

    ''' <summary>
    ''' Maps the column name to the word used in messages: temptime gives Time, fahrenheit gives
    ''' Fahrenheit, and any other name gives Celsius.
    ''' </summary>
    Public ReadOnly Property ColumnError() As String
        Get
            If mColumnName = "temptime" Then
                Return "Time"
            Else
                If mColumnName = "fahrenheit" Then
                    Return "Fahrenheit"
                Else
                    Return "Celsius"
                End If
            End If

        End Get
    End Property

    Public Property CurrentRow() As DataGridViewRow
        Get
            Return mCurrentRow
        End Get
        Set(ByVal value As DataGridViewRow)
            mCurrentRow = value
        End Set
    End Property

    Public Property RowAbove() As DataGridViewRow
        Get
            Return mRowAbove
        End Get
        Set(ByVal value As DataGridViewRow)
            mRowAbove = value
        End Set
    End Property

    Public Property RowBelow() As DataGridViewRow
        Get
            Return mRowBelow
        End Get
        Set(ByVal value As DataGridViewRow)
            mRowBelow = value
        End Set
    End Property

    Public ReadOnly Property Erorrshow() As String
        Get
            Return mErorrshow
        End Get

    End Property

End Class
