' Shows a number of days computed from three numeric inputs, using input controls built from this
' form's FormEntity configuration. On Load the form restores its saved size, clears and rebuilds
' the input controls from FormConfig, and then evaluates the formula once from the first three
' values. After that, InputValueChanged updates each input's converted value and repeats the same
' calculation whenever an input changes. FormConfig must be assigned before Load, because
' FormatForm reads it.
Imports System.Text

Public Class frmFish
    Private LoadingForm As Boolean
    Private PreviousLoading As Boolean
    Private mFormConfig As New FormEntity
    Private ErrorBuilder As StringBuilder
    Private intModelID As Integer

    Private inptArray As InputArray
    Private dblt As Double
    Private dblL As Double
    Private dblAPC As Double
    Private dblTBX As Double
    Private intParmVal(,) As Integer
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmGrowth_ResizeEnd(sender As System.Object, e As System.EventArgs) Handles MyBase.ResizeEnd
        ' Saves the size as "width,height" only when a resize finishes, not on every intermediate
        ' size change.
        Call oXML.SaveFormSize(Me.Width & "," & Me.Height)
    End Sub
    
    Private Sub ModelLoad(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.Width = oXML.FormProfile.MenuOption.Size.Width
        Me.Height = oXML.FormProfile.MenuOption.Size.Height
        Call Me.FormatForm()
        Me.FormMenu.Dock = DockStyle.None

        ' Assumes the configuration defines at least three input controls, since indexes 0 to 2
        ' are read directly.
        dblt = inptArray(0).Val
        dblL = inptArray(1).Val
        dblAPC = inptArray(2).Val

        ' Log-linear model in the three inputs. Example: t=10, L=0, APC=0 gives an exponent of
        ' 0.974-0.42+0.2741=0.8281, so 10^0.8281 ≈ 6.7 days.
        dblTBX = 10 ^ (0.974 - 0.042 * dblt + 2.741 / dblt - 0.091 * dblL + 0.035 * dblAPC)
        lblTT.Text = Format(Math.Round(dblTBX, 1), "0.0") & " days"
        gbxOutput.BackColor = Color.FromArgb(oXML.PublicationControl)
        InptControls.BackColor = Color.FromArgb(oXML.InputControl)
        Publications.Text = FormConfig.Publications.ReturnPublications
    End Sub

    Private Sub CloseModel(sender As Object, e As System.EventArgs) Handles mnuClose.Click
        Me.Close()
    End Sub

    Private Sub ModelPrint(sender As System.Object, e As System.EventArgs) Handles mnuPrint.Click
        'User clicks print from File Menu
        Call PMPMain.PrintDocument(sender, e)
    End Sub
    Private Sub FormatForm()
        intModelID = CInt(FormConfig.MenuOption.ID)

        Me.Text = FormConfig.MenuOption.FormText & ": " & FormConfig.MenuOption.Title
        PMPMain.MessageLabel.Text = FormConfig.MenuOption.FormText
        Publications.Clear()
        Publications.Text = FormConfig.Publications.ReturnPublications
        ' Existing controls are removed before the new set is built, so reloading does not stack
        ' duplicates.
        Call ClearCustomControls()
        Call InputControls()

    End Sub
    Private Sub InputControls()
        inptArray = New InputArray(Me)
        Dim intX As Integer
        Try
            ' One custom control is created per configured input, and each takes its range,
            ' labels, precision and step from the matching config entry.
            For intX = 0 To FormConfig.TotalInputControls - 1
                InptControls.Controls.Add(inptArray.AddNewInpCtl)
                inptArray(intX).nDx = intX
                inptArray(intX).Width = InptControls.Width - 5
                inptArray(intX).Title = FormConfig.InputControl(intX).Title
                ' Top is taken from the previous control's bottom, so controls must be added in
                ' index order.
                inptArray(intX).Top = PositionControl(inptArray, intX)
                inptArray(intX).Left = 3
                inptArray(intX).lblRange.Text = "Range:" & FormConfig.InputControl(intX).MinValue & " to " & FormConfig.InputControl(intX).MaxValue
                inptArray(intX).lblSub1.Text = FormConfig.InputControl(intX).Subtitle1
                inptArray(intX).lblSubT.Text = FormConfig.InputControl(intX).Subtitle2
                inptArray(intX).lblConv.Text = FormConfig.InputControl(intX).Convertion

                ' The bounds are set before Value because NumericUpDown rejects a Value outside
                ' its current Minimum to Maximum range.
                inptArray(intX).nud.Maximum = FormConfig.InputControl(intX).MaxValue
                inptArray(intX).nud.Minimum = FormConfig.InputControl(intX).MinValue
                inptArray(intX).nud.Value = FormConfig.InputControl(intX).DataValue
                inptArray(intX).nud.DecimalPlaces = FormConfig.InputControl(intX).NoDecimals
                inptArray(intX).nud.Increment = FormConfig.InputControl(intX).Increment
                inptArray(intX).ControlTip.SetToolTip(inptArray(intX).nud, "Please enter value between " & FormConfig.InputControl(intX).MinValue & " to " & FormConfig.InputControl(intX).MaxValue)
            Next
        Catch ex As Exception
            ErrorBuilder = New System.Text.StringBuilder
            ErrorBuilder.AppendLine("An error has occurred while loading Input Custom Controls.")
            ErrorBuilder.AppendLine(ex.Message)
            ErrorBuilder.AppendLine()
            ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)

            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try

        ' The handler is attached after the loop, so it is attached even if building failed.
        AddHandler inptArray.val_changed, AddressOf Me.InputValueChanged
    End Sub

    Private Sub ClearCustomControls()
        If InptControls.Controls.Count > 0 Then
            InptControls.Controls.Clear()
            ' This is reached only when controls exist, so inptArray is not touched on the first
            ' build, before it has been created.
            inptArray.Clear()
        End If

    End Sub

    Private Sub InputValueChanged(id As Short, nval As String)
        'Called when exit from Input custom Control
        Select Case id
            Case 0
                ' Celsius to Fahrenheit, to one decimal. Example: 20 gives (60)*9/5-40 = 68.0.
                inptArray(id).Conv = Format(Math.Round((CDbl(nval) + 40) * 9 / 5 - 40, 1), "0.0")
            Case 1 To 2
                ' These inputs are treated as log10 values, and the display shows the antilog.
                ' Example: 1.5 gives 31.62.
                inptArray(id).Conv = Format(Math.Round(10 ^ CDbl(nval), 2), "0.00")
        End Select

        dblt = inptArray(0).Val
        dblL = inptArray(1).Val
        dblAPC = inptArray(2).Val

        dblTBX = 10 ^ (0.974 - 0.042 * dblt + 2.741 / dblt - 0.091 * dblL + 0.035 * dblAPC)
        lblTT.Text = Format(Math.Round(dblTBX, 1), "0.0") & " days"

    End Sub

    Protected Sub Link_Clicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles Publications.LinkClicked
        System.Diagnostics.Process.Start(e.LinkText)
    End Sub
    ''' <summary>
    ''' Returns 10 for the first control, or oCtrl+5 when an offset is given, and otherwise the
    ''' previous control's Top plus Height. Example: a first control at 10 with height 50 puts the
    ''' second at 60.
    ''' </summary>
    Private Function PositionControl(oArray As Object, item As Integer, Optional oCtrl As Integer = 0) As Integer

        If item = 0 And oCtrl = 0 Then
            PositionControl = 10
        ElseIf item = 0 And oCtrl <> 0 Then
            PositionControl = oCtrl + 5
        Else
            PositionControl = oArray(item - 1).Top + oArray(item - 1).Height
        End If

    End Function

    ''' <summary>
    ''' Reading this property sets the Publications tooltip as a side effect, and it always returns
    ''' True.
    ''' </summary>
    Public ReadOnly Property FormTips() As Boolean
        Get
            FormTooltip.SetToolTip(Me.Publications, oXML.RetrieveTooltip("Publications"))
            Return True
        End Get
    End Property

    Public Property FormConfig() As FormEntity
        Get
            Return mFormConfig
        End Get
        Set(ByVal value As FormEntity)
            mFormConfig = value
        End Set
    End Property


End Class
