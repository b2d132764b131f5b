' Runs a set of thermal inactivation models in a Windows Forms window. It builds input and output
' controls for the model picked in cboSelectModel, turns the inputs into a predicted time with
' limits, and fills a table and chart of time against log decline. Pressing Calculate runs
' SetVectors, then CalculateData (which branches on intModelID), then GraphData, then
' DisplayGraphic. These steps pass results through class fields such as dblTBX, dblLYhat, dblLcl,
' the limit fields, X, B, startingConcentration and targetLogReduction, so they must run in that
' order within one calculation. Switching models rebuilds the controls through FormatForm, and
' LoadingForm keeps change events from acting while the form loads; Option Compare Text makes the
' string Select Case branches here ignore case.
Option Compare Text
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Text

''' <summary>
''' Holds one model at a time: intModelID and FormConfig describe the active model. The calculation,
''' graph and display branches test the numeric ID, so a model ID must appear in each Select Case
''' list that applies to it: vectors, limits, time scale, the single-value lists and the chart
''' lines.
''' </summary>
Public Class frmThermal
#Region " User Enums "
    ''' <summary>
    ''' Population codes for model 2023118. calDValue_2023118 maps the combo text to the same
    ''' numbers (1 to 3) as Integer literals, so the enum and those literals must stay in step.
    ''' </summary>
    Enum enm2023118Population
        Cocktail = 1
        Major = 2
        Resistant = 3
    End Enum
    ''' <summary>
    ''' Experiment codes for model 2023118: 0 for control, 11 to 13 for the three
    ''' trans-cinnamaldehyde levels and 21 to 23 for carvacrol. calDValue_2023118 uses the same
    ''' values as literals when it maps the experiment combo text.
    ''' </summary>
    Enum enm2023118Experiment
        Control = 0
        TransCinn01 = 11
        TransCinn05 = 12
        TransCinn10 = 13
        Carvacrol01 = 21
        Carvacrol05 = 22
        Carvacrol10 = 23
    End Enum
    ''' <summary>
    ''' Chooses which D-value calDValue_2023118 returns: the table mean, or the mean minus or plus
    ''' the spread times zvalue.
    ''' </summary>
    Enum enmResultType
        Lower = 1
        Mean = 2
        Upper = 3
    End Enum
#End Region
#Region "Objects and Variable Declarations"
    ''' <summary>
    ''' Set True in New and for the length of ModelLoad. DockDataobject, ModelSelected and
    ''' GraphOptions do nothing while it is True.
    ''' </summary>
    Private LoadingForm As Boolean              'Variable used to avoid user initiated "switching" while Model object is loading
    Private PreviousLoading As Boolean          'Variable used to capture previous state of LoadingForm
    Private mFormConfig As New FormEntity       'Configuration profile for the Model UI Menu object
    Private ErrorBuilder As StringBuilder       'Class level error variable
    ''' <summary>
    ''' Copied from FormConfig.MenuOption.ID in FormatForm. The model branches in the calculation,
    ''' graph and display code all test this value.
    ''' </summary>
    Private intModelID As Integer               'ID of current UI model
    ''' <summary>
    ''' Toggled by FreezePoints and reset to False by HideGraphPointsData. While it is True,
    ''' RetrievePoint leaves the highlighted point and the label as they are.
    ''' </summary>
    Private FreezePoint As Boolean = False      'Variable used to either freeze point values within chart (reporting) or load with mouse movements
    ''' <summary>
    ''' Shared by the tooltip, chart and publication handlers. Each saves the current message here
    ''' before replacing it and restores it afterward, so a later save overwrites an earlier one.
    ''' </summary>
    Private PreviousMessage As String           'Temporary storage for previous Menu item Text (when instruction or tool tip shows temporarily)

    ''' <summary>
    ''' Rebuilt in InputControls for each model. For model 2023118 it stays empty, because that
    ''' model's controls are held in the ip2023118 fields instead.
    ''' </summary>
    Private inptArray As InputArray            'Dynamic Input Array object. References default input controls within application
    ''' <summary>
    ''' Rebuilt in OutpuControls. CalculateData writes the prediction and its limits into element 0
    ''' only.
    ''' </summary>
    Private OutputArray As OutpArray           'Dynamic Output Array object. References default Output controls within application

    Private dblTBX As Double = 0                'Starts by being assigned the intercept and is assigned
    'then the solution matrix.
    Private dblXBX As Double = 0                'Solution-matrix part of the Variance formula
    ''' <summary>
    ''' Predicted time before any conversion to hours or seconds. CalculateData computes it per
    ''' model, and the single-value models copy it into all four limit fields.
    ''' </summary>
    Private dblYhat As Double = 0               'Predicted y value
    ''' <summary>
    ''' Element 0 is the half-width for the mean line, built from the square root of dblXBX. Element
    ''' 1 is for an individual value, built from the square root of 1 + dblXBX. Depending on the
    ''' model, the half-width is applied inside an exponent or directly.
    ''' </summary>
    Private dblLcl(1) As Double                 '95% confidence limit for the regression (individual) line
    ''' <summary>
    ''' Set equal to dblTBX in each calculation. Models 20 and 2021131 then overwrite it, and
    ''' GraphData's fallback branch exponentiates it.
    ''' </summary>
    Private dblLYhat As Double                  'Predicted log10 y value
    ''' <summary>
    ''' Upper and lower D-values for model 2023118, taken from calDValue_2023118. Both are reset to
    ''' 0 at the start of CalculateData and are used for the output limits and for the graph's LCL
    ''' and UCL columns.
    ''' </summary>
    Dim DvalueUpper As Double
    Dim DvalueLower As Double
    ''' <summary>
    ''' These four limits are filled by the limit pass of CalculateData. Only the mean pair reaches
    ''' the displayed output.
    ''' </summary>
    Dim dblLclM As Double                       'mean lower control limit for predicted value
    Dim dblUclM As Double                       'mean upper control limit for predicted value
    Dim dblLclI As Double                       'individual lower control limit for predicted value
    Dim dblUclI As Double                       'individual upper control limit for predicted value

    ''' <summary>
    ''' Multiplier X and exponent divisor B for models 2021135 and 2023151. CalculateData sets them
    ''' from exponentiated polynomials, and GraphData reuses them for every table row, so GraphData
    ''' must run after CalculateData.
    ''' </summary>
    Private X As Double = 0
    Private B As Double = 0
    ''' <summary>
    ''' startingConcentration and targetLogReduction are read from inputs in CalculateData.
    ''' GraphData then overwrites targetLogReduction with each row's log decline, so after graphing
    ''' it no longer holds the value the user entered.
    ''' </summary>
    Private startingConcentration As Decimal    'starting log concentration
    Private targetLogReduction As Decimal       'target log reduction

#End Region

#Region "(corresponds) User defined Class Objects"
    ''' <summary>
    ''' Lauric arginate level selector, created only for model 2022176. CalculateData reads its
    ''' selected text directly.
    ''' </summary>
    Private ipLAE As DataInputList
    ''' <summary>
    ''' Kept at class level because, for model 2022129, the limit pass of CalculateData reuses it
    ''' after the prediction pass. DBar is its exponential divided by 7.
    ''' </summary>
    Private Lnt7DValue As Double                ' Lnt7 value of the processed meats model
    'Input objects for the Salmonella in chicken model
    'Ip stands for Input
    Private ip2023118Population As DataInputList
    Private ip2023118Experiment As DataInputList
    Private ip2023118Temperature As DataInputList
    Private ip2023118LogReduction As DataInput
#End Region

#Region " (Form) Controls - Initialization - Calculation"
    ''' <summary>
    ''' Sets LoadingForm before InitializeComponent. The handlers that check it then ignore the
    ''' visibility and selection events raised while the designer builds the controls.
    ''' </summary>
    Public Sub New()
        LoadingForm = True

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' Saves the new width and height as a comma-separated pair through oXML each time the user
    ''' finishes resizing.
    ''' </summary>
    Private Sub frmGrowth_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Call oXML.SaveFormSize(Me.Width & "," & Me.Height)
    End Sub

    ''' <summary>
    ''' Load handler: fills the model list, applies the stored size, sets number formats on the grid
    ''' columns and builds the controls for the current configuration. LoadingForm stays True
    ''' throughout, so assigning DataSource, which can raise SelectedIndexChanged, does not run
    ''' ModelSelected. Any failure is shown in a message box with its stack trace, and LoadingForm
    ''' is still cleared afterward.
    ''' </summary>
    Private Sub ModelLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadingForm = True
        Try
            ' The 'thermal' key selects this window's model list. ModelSelected passes the same
            ' key to oXML.ChangeModel when the user switches models.
            cboSelectModel.DataSource = oXML.RetrieveComboData("thermal", "none")
            SplitContainer1.Panel1MinSize = 267
            Me.Width = oXML.FormProfile.MenuOption.Size.Width
            Me.Height = oXML.FormProfile.MenuOption.Size.Height

            ' GraphData puts the log decline into colHours and the predicted time into colLog,
            ' whatever the column names suggest. These formats apply to those values.
            ModelData.Columns("colHours").DefaultCellStyle.Format = Globals.oXML.TimeFormatting
            ModelData.Columns("colLog").DefaultCellStyle.Format = Globals.oXML.TempFormatting
            ModelData.Columns("colLCL").DefaultCellStyle.Format = Globals.oXML.TempFormatting
            ModelData.Columns("colUCL").DefaultCellStyle.Format = Globals.oXML.TempFormatting

            FormatForm() ' load the configuration for the default item in the list.
            FormMenu.Dock = DockStyle.None
        Catch ex As Exception
            Dim oErrorBuilder As New StringBuilder
            oErrorBuilder.AppendLine("An error has occurred while loading Thermal form.")
            oErrorBuilder.AppendLine(ex.Message)
            oErrorBuilder.AppendLine()
            oErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(oErrorBuilder.ToString, "PMP 2026")
        End Try
        LoadingForm = False
    End Sub

    ''' <summary>
    ''' Applies the active FormConfig to the window: title, message bar, combo text, publication
    ''' text and link button, then new input and output controls and the colour scheme. intModelID
    ''' is set first because both control builders branch on it. ClearCustomControls must run before
    ''' InputControls and OutpuControls, or the new controls would be added on top of the old ones.
    ''' </summary>
    Private Sub FormatForm()
        intModelID = FormConfig.MenuOption.ID                                                       'ID as a number instead of a string
        Me.Text = FormConfig.MenuOption.FormText & ": " & FormConfig.MenuOption.Title
        PMPMain.MessageLabel.Text = FormConfig.MenuOption.FormText

        'Load the references for the model and make it visible or not.
        cboSelectModel.Text = FormConfig.MenuOption.Title
        Publications.Clear()
        Publications.Text = FormConfig.Publications.ReturnPublications()
        cmdPublications.Visible = Not IsNumeric(FormConfig.Publications.ReferenceID)                'If it is numeric no need to show the hyperlink.

        ClearCustomControls()   'checks if input and output controls need to be erased

        Call InputControls()    ' start building the input array.
        Call OutpuControls()    ' start building the output array.

        ' Model 2022129 shows neither the format options nor the data panel. CalculateModel hides
        ' them again after every calculation, because a successful calculation makes groupFormat
        ' visible.
        If intModelID = 2022129 Then
            groupFormat.Visible = False
            panelData.Visible = False
        Else
            groupFormat.Visible = True
            panelData.Visible = True
        End If
        'match the color profile
        InptControls.BackColor = Color.FromArgb(oXML.InputControl)
        groupPublications.BackColor = Color.FromArgb(oXML.PublicationControl)
        groupFormat.BackColor = Color.FromArgb(oXML.OptionsControl)
        groupOptions.BackColor = Color.FromArgb(oXML.OptionsControl)
        groupModel.BackColor = Color.FromArgb(oXML.GraphsControl)

        cmdCalculate.BackColor = Color.FromArgb(oXML.cmdCalculate)          'command button color scheme
        cmdShowTable.BackColor = Color.FromArgb(oXML.cmdShowTable)
        cmdShowChart.BackColor = Color.FromArgb(oXML.cmdShowTable)
        cmdSlow.BackColor = Color.FromArgb(oXML.TimeScale)
        cmdFast.BackColor = Color.FromArgb(oXML.TimeScale)
        ' Each newly loaded model starts with Calculate enabled. InputValueChanged enables it
        ' again after any input change.
        cmdCalculate.Enabled = True
    End Sub
    Private Sub CloseModel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        Me.Close()
    End Sub
#Region " Load Controls "
    ''' <summary>
    ''' Builds the input panel for the active model in a fresh InputArray. Model 2023118 gets three
    ''' drop-down lists and one numeric input stacked vertically, none of them in inptArray. Every
    ''' other model gets one numeric input per FormConfig.InputControl entry, with its range, units,
    ''' limits and tooltip, and model 2022176 then gets an extra drop-down for the arginate level.
    ''' Exceptions are swallowed, leaving whatever was built, and the value-changed handler is
    ''' attached to the new array either way.
    ''' </summary>
    Private Sub InputControls()
        'this class module is used to load the array of input controls
        'for the appropriate model.
        inptArray = New InputArray(Me)
        Try
            'When 2023118 then build the ip2023118 objects
            'Otherwise use the standard for loop
            If intModelID = 2023118 Then
                'Population ip
                ip2023118Population = New DataInputList
                ' Each list control is added to the panel before it is styled and positioned, so
                ' its Height is set by the time the next control is placed under it.
                InptControls.Controls.Add(ip2023118Population)
                ip2023118Population.lblTitle.BackColor = Color.FromArgb(oXML.InputHeader)
                ip2023118Population.lblRange.BackColor = Color.FromArgb(oXML.InputHeader)
                ip2023118Population.lblSub.BackColor = Color.FromArgb(oXML.InputDetails)
                ip2023118Population.Title = "Population"
                ip2023118Population.Range = ""
                ip2023118Population.lblSub.Text = ""
                ip2023118Population.cb.Items.Clear()
                ip2023118Population.cb.Items.Add("Cocktail")
                ip2023118Population.cb.Items.Add("Major")
                ip2023118Population.cb.Items.Add("Resistant")
                ' Every combo gets a default selection, so a calculation made without touching the
                ' lists uses Cocktail, Control and 55.
                ip2023118Population.cb.SelectedIndex = 0
                ip2023118Population.nDx = 0
                ip2023118Population.Width = InptControls.Width
                ' PositionControl with item 0 and no offset returns 18, the top of the first
                ' control. The later controls are stacked by adding the previous control's Top and
                ' Height.
                ip2023118Population.Top = PositionControl(inptArray, 0)
                ip2023118Population.Left = 2
                'Experiment ip
                ip2023118Experiment = New DataInputList
                InptControls.Controls.Add(ip2023118Experiment)
                ip2023118Experiment.lblTitle.BackColor = Color.FromArgb(oXML.InputHeader)
                ip2023118Experiment.lblRange.BackColor = Color.FromArgb(oXML.InputHeader)
                ip2023118Experiment.lblSub.BackColor = Color.FromArgb(oXML.InputDetails)
                ip2023118Experiment.Title = "Experiment"
                ip2023118Experiment.Range = ""
                ip2023118Experiment.lblSub.Text = ""
                ip2023118Experiment.cb.Items.Clear()
                ' These texts must match the Case strings in calDValue_2023118 (apart from case,
                ' under Option Compare Text). An unmatched text leaves the experiment code at its
                ' default 0, which that function treats as Control.
                ip2023118Experiment.cb.Items.Add("Control")
                ip2023118Experiment.cb.Items.Add("0.1% trans-cinnamaldehyde")
                ip2023118Experiment.cb.Items.Add("0.5% trans-cinnamaldehyde")
                ip2023118Experiment.cb.Items.Add("1% trans-cinnamaldehyde")
                ip2023118Experiment.cb.Items.Add("0.1% carvacrol")
                ip2023118Experiment.cb.Items.Add("0.5% carvacrol")
                ip2023118Experiment.cb.Items.Add("1.0% carvacrol")
                ip2023118Experiment.cb.SelectedIndex = 0
                ip2023118Experiment.nDx = 1
                ip2023118Experiment.Width = InptControls.Width
                ' Top is computed from the control above rather than through PositionControl,
                ' because PositionControl indexes inptArray, which holds none of these controls.
                ip2023118Experiment.Top = ip2023118Population.Top + ip2023118Population.Height
                ip2023118Experiment.Left = 2
                'Temperature ip
                ip2023118Temperature = New DataInputList
                InptControls.Controls.Add(ip2023118Temperature)
                ip2023118Temperature.lblTitle.BackColor = Color.FromArgb(oXML.InputHeader)
                ip2023118Temperature.lblRange.BackColor = Color.FromArgb(oXML.InputHeader)
                ip2023118Temperature.lblSub.BackColor = Color.FromArgb(oXML.InputDetails)
                ip2023118Temperature.Title = "Temperature"
                ip2023118Temperature.Range = "55 to 71 C"
                ip2023118Temperature.lblSub.Text = ""
                ip2023118Temperature.cb.Items.Clear()
                ' CalculateData converts these texts with CDbl and passes them to
                ' calDValue_2023118, which has cases only for 55, 60, 65 and 71. Any other value
                ' returns a D-value of 0.
                ip2023118Temperature.cb.Items.Add("55")
                ip2023118Temperature.cb.Items.Add("60")
                ip2023118Temperature.cb.Items.Add("65")
                ip2023118Temperature.cb.Items.Add("71")
                ip2023118Temperature.cb.SelectedIndex = 0   'Selects the first item in the list
                ip2023118Temperature.nDx = 2
                ip2023118Temperature.Width = InptControls.Width
                ip2023118Temperature.Top = ip2023118Experiment.Top + ip2023118Experiment.Height
                ip2023118Temperature.Left = 2
                'LogReduction ip
                ip2023118LogReduction = New DataInput
                ' A numeric input for the requested log reduction, limited to 1 to 6 in steps of
                ' 0.1 with a default of 3. CalculateData multiplies the mean, lower and upper
                ' D-values by its Val.
                InptControls.Controls.Add(ip2023118LogReduction)
                ip2023118LogReduction.nDx = 3
                ip2023118LogReduction.Width = InptControls.Width
                ip2023118LogReduction.Title = "Log10 Reduction"
                ip2023118LogReduction.Top = ip2023118Temperature.Top + ip2023118Temperature.Height
                ip2023118LogReduction.Left = 2
                ip2023118LogReduction.lblRange.Text = "Range: 1 to 6"
                ip2023118LogReduction.lblSub1.Text = ""
                ip2023118LogReduction.lblSubT.Text = ""
                ip2023118LogReduction.lblConv.Text = ""
                ' The range is set before Value, so the default of 3 is assigned inside 1 to 6.
                ' NumericUpDown throws ArgumentOutOfRangeException for a Value outside its range.
                ip2023118LogReduction.nud.Maximum = 6
                ip2023118LogReduction.nud.Minimum = 1
                ip2023118LogReduction.nud.Value = 3
                ip2023118LogReduction.nud.DecimalPlaces = 1
                ip2023118LogReduction.nud.Increment = 0.1
            Else
                'Basic for loop as in original program
                For ndx = 0 To FormConfig.TotalInputControls - 1
                    ' Each configured input gets one control. Its index ndx is both its array
                    ' position and the nDx reported through val_changed, so the numeric cases in
                    ' InputValueChanged refer to these positions.
                    InptControls.Controls.Add(inptArray.AddNewInpCtl())
                    inptArray(ndx).nDx = ndx
                    inptArray(ndx).Width = InptControls.Width
                    inptArray(ndx).Title = FormConfig.InputControl(ndx).Title
                    ' Each control is placed directly under the previous one. Item 0 gets a top of
                    ' 18.
                    inptArray(ndx).Top = PositionControl(inptArray, ndx)
                    inptArray(ndx).Left = 2
                    inptArray(ndx).lblRange.Text = "Range:" & FormConfig.InputControl(ndx).MinValue & " to " & FormConfig.InputControl(ndx).MaxValue
                    inptArray(ndx).lblSub1.Text = FormConfig.InputControl(ndx).Subtitle1        'capture the input units at design state.
                    inptArray(ndx).lblSubT.Text = FormConfig.InputControl(ndx).Subtitle2
                    inptArray(ndx).lblConv.Text = FormConfig.InputControl(ndx).Convertion
                    inptArray(ndx).nud.Maximum = CDec(FormConfig.InputControl(ndx).MaxValue)
                    inptArray(ndx).nud.Minimum = CDec(FormConfig.InputControl(ndx).MinValue)
                    ' Value is assigned after Maximum and Minimum. A configured DataValue outside
                    ' that range makes NumericUpDown throw, and the Catch below swallows it,
                    ' leaving the panel only partly built.
                    inptArray(ndx).nud.Value = CDec(FormConfig.InputControl(ndx).DataValue)
                    inptArray(ndx).nud.DecimalPlaces = CInt(FormConfig.InputControl(ndx).NoDecimals)
                    inptArray(ndx).nud.Increment = CDec(FormConfig.InputControl(ndx).Increment)
                    inptArray(ndx).ControlTip.SetToolTip(inptArray(ndx).nud, "Please enter value between " & FormConfig.InputControl(ndx).MinValue & " to " & FormConfig.InputControl(ndx).MaxValue)
                Next
            End If
            'Lauryl Arginate
            If intModelID = 2022176 Then
                ' Model 2022176 also runs the regular loop above, so its numeric inputs are in
                ' inptArray: index 0 is the temperature CalculateData reads, and index 1
                ' multiplies the D-value. This list is added after them.
                ipLAE = New DataInputList
                InptControls.Controls.Add(ipLAE)
                ipLAE.lblTitle.BackColor = Color.FromArgb(oXML.InputHeader)
                ipLAE.lblRange.BackColor = Color.FromArgb(oXML.InputHeader)
                ipLAE.lblSub.BackColor = Color.FromArgb(oXML.InputDetails)
                ipLAE.Title = "Lauric Arginate (ppm)"
                ipLAE.Range = "Control, 1000, 3000"
                ipLAE.lblSub.Text = ""
                ipLAE.cb.Items.Clear()
                ipLAE.cb.Items.Add("Control")
                ipLAE.cb.Items.Add("1000")
                ipLAE.cb.Items.Add("3000")
                ipLAE.cb.SelectedIndex = 0   'Selects the first item in the list
                ipLAE.nDx = 2
                ipLAE.Width = InptControls.Width
                ' PositionControl with item 2 returns input 1's Top plus Height, which places this
                ' list directly under the second numeric input.
                ipLAE.Top = PositionControl(inptArray, 2)
            End If
        Catch ex As Exception
        End Try
        ' Attached after the Try, so it runs even when building failed. InputValueChanged receives
        ' the nDx and the new text of whichever input changed.
        AddHandler inptArray.val_changed, AddressOf InputValueChanged
    End Sub

    ''' <summary>
    ''' Creates one output control per FormConfig output entry and stacks it below the ScaleSelected
    ''' label: item 0 gets ScaleSelected.Height + 5, and each later item sits under the previous
    ''' one. For the single-value models in the Select Case, the LCL and UCL texts are blanked in
    ''' FormConfig itself and the limit labels are hidden. Other models show their limit labels with
    ''' the configured texts.
    ''' </summary>
    Private Sub OutpuControls()
        'this class module is used to load the array of output controls
        'for the appropriate model.
        OutputArray = New OutpArray(Me)
        ' The array indices here restart at 0 because ClearCustomControls emptied OutputArray
        ' earlier in FormatForm.
        For ndx = 0 To FormConfig.TotalOutputControls - 1
            OutptControls.Controls.Add(OutputArray.AddNewInpCtl())      'The Output Control Array is independent
            OutputArray(ndx).Width = OutptControls.Width
            OutputArray(ndx).Title = FormConfig.OutputControl(ndx).Title
            OutputArray(ndx).Top = PositionControl(OutputArray, ndx, ScaleSelected.Height)
            OutputArray(ndx).BringToFront()
            OutputArray(ndx).Left = 2
            OutputArray(ndx).Title = FormConfig.OutputControl(ndx).Title

            Select Case intModelID
                Case 2021131, 2021135, 2021149, 2021177, 2022176, 2023151
                    ' Writing "" into FormConfig itself, not only into the labels, makes the blank
                    ' texts stay in the shared configuration object for this model.
                    FormConfig.OutputControl(ndx).LCL = ""
                    FormConfig.OutputControl(ndx).UCL = ""
                    OutputArray(ndx).lblLabelLCL.Visible = False
                    OutputArray(ndx).lblLabelUCL.Visible = False
                Case Else
                    OutputArray(ndx).lblLabelLCL.Visible = True
                    OutputArray(ndx).lblLabelUCL.Visible = True
            End Select
            ' Each label shows the FormConfig text, which is blank for the single-value models.
            OutputArray(ndx).lblLCL.Text = FormConfig.OutputControl(ndx).LCL
            OutputArray(ndx).lblUCL.Text = FormConfig.OutputControl(ndx).UCL
        Next ndx
    End Sub
    ''' <summary>
    ''' Removes the previous model's controls before new ones are built. The input panel is cleared
    ''' entirely, but from the output panel only controls named DataOutput are removed, so its other
    ''' controls stay. The output panel must hold more than one control for this branch to run on
    ''' its account. Both arrays are then emptied so their indices restart at 0.
    ''' </summary>
    Private Sub ClearCustomControls()
        If InptControls.Controls.Count > 0 OrElse OutptControls.Controls.Count > 1 Then
            InptControls.Controls.Clear()
            For n = OutptControls.Controls.Count - 1 To 0 Step -1
                If OutptControls.Controls.Item(n).Name = "DataOutput" Then
                    OutptControls.Controls.RemoveAt(n)                  'If we erase controls without a loop to move down the index, the program will skip controls!
                End If
            Next
            'inputs and output controls need to not build on top
            inptArray.Clear()
            OutputArray.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Handles a change to any inptArray input. Input 0 gets a Fahrenheit text, and for the listed
    ''' model IDs input 2 gets a derived value. Any change then hides the results, closes the points
    ''' panel and re-enables Calculate, so results from older inputs are not left on screen.
    ''' </summary>
    Private Sub InputValueChanged(ByVal id As Short, ByVal nval As String)
        Select Case id
            Case 0 'Centigrade to Fahrenheit
                ' Adding 40, scaling by 9/5 and subtracting 40 equals C × 9/5 + 32, because both
                ' scales meet at −40. For example, 60 gives (100 × 9 / 5) − 40 = 140.0.
                inptArray(id).Conv = Format(FormConfig.Round(((CDbl(nval) + 40) * 9 / 5) - 40, 1), "0.0")
            Case 2
                Select Case intModelID
                    ' Case 23 To 26 covers IDs 23, 24, 25 and 26. The formula 1 − 0.00519v −
                    ' 0.000155v² with v = 2 gives 1 − 0.01038 − 0.00062 = 0.989, shown as "0.989".
                    Case 20, 21, 22, 23 To 26
                        'Find 1 - (1/D)
                        inptArray(id).SubT = Format(FormConfig.Round(1 - (0.00519 * CDbl(nval)) - (0.000155 * CDbl(nval) ^ 2), 3), "0.000")
                End Select

        End Select
        'Reset the model's predictions to allow for multiple runs
        groupModel.Visible = False
        groupScale.Visible = False
        groupFormat.Visible = False
        cmdCalculate.Enabled = True
        ' Closing the points panel keeps a frozen label from describing a graph that no longer
        ' matches the inputs.
        HideGraphPointsData()
    End Sub

    ''' <summary>
    ''' Runs one calculation for the Calculate button and menu, and SelectTimeScale also calls it.
    ''' SetVectors must succeed before CalculateData, because the matrix models read the vectors it
    ''' fills. When both succeed, the result groups appear, and the chart or the table is shown
    ''' depending on which radio button is checked. Those two functions report their own errors and
    ''' return False; anything else thrown here is swallowed.
    ''' </summary>
    Private Sub CalculateModel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculate.Click, mnuCalculate.Click
        Try
            'set vectors
            If SetVectors() Then
                If CalculateData() Then
                    'Set the graph to be visible
                    groupFormat.Visible = True
                    groupScale.Visible = True
                    groupModel.Visible = True


                    ' Both views are hidden first so that only the checked one becomes visible.
                    ' DockDataobject then docks it to fill the panel.
                    ModelChart.Visible = False
                    ModelData.Visible = False
                    If cmdShowChart.Checked Then
                        ModelChart.Visible = True
                    ElseIf cmdShowTable.Checked Then
                        ModelData.Visible = True
                    End If
                End If
                ' This runs even when CalculateData fails, keeping the format group and data panel
                ' hidden for model 2022129.
                If intModelID = 2022129 Then
                    groupFormat.Visible = False
                    panelData.Visible = False
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds the design vector for the matrix models. dblVectTX holds 1 at index 0, then each
    ''' input times its scaling factor dblParmVal(n, intMaxP). Each dblVectX(i) is the product of
    ''' the dblVectTX entries picked by row i of intaSubScr, so a subscript of 0 contributes a
    ''' factor of 1. For example, subscripts (1, 2, 0) give x1 × x2, and (0, 0, 0) give the constant
    ''' 1. The listed closed-form models skip all of this and return True.
    ''' </summary>
    Private Function SetVectors() As Boolean
        'set the vectors.
        Try
            Select Case intModelID
                Case 2021131, 2021135, 2021149, 2021177, 2022129, 2022176, 2023118, 2023151
                    ' No vectors needed for these models
                Case Else
                    'Initialize intercept split
                    FormConfig.dblVectTX(0) = 1
                    ' The loop runs to intNumParms inclusive and fills dblVectTX(1) through
                    ' dblVectTX(intNumParms + 1). That last entry is also the multiplier
                    ' CalculateData applies for models 20, 21 to 26, 202110 and 202111.
                    For n = 0 To FormConfig.intNumParms
                        FormConfig.dblVectTX(n + 1) = CDbl(inptArray(n).Val) * FormConfig.dblParmVal(n, FormConfig.intMaxP)
                    Next
                    ' The rows of intaSubScr run from 0 to intaMatYSize, and the columns from 1 to
                    ' intaMatXSize multiply onto column 0.
                    For i = 0 To FormConfig.intaMatYSize
                        FormConfig.dblVectX(i) = FormConfig.dblVectTX(FormConfig.intaSubScr(i, 0))
                        For j = 1 To FormConfig.intaMatXSize
                            FormConfig.dblVectX(i) = FormConfig.dblVectX(i) * FormConfig.dblVectTX(FormConfig.intaSubScr(i, j))
                        Next
                    Next
            End Select
            ' Returns True without checking the values. A conversion or index error goes to the
            ' Catch, which shows the message and returns False, so CalculateModel skips
            ' CalculateData.
            Return True
        Catch ex As Exception
            ErrorBuilder = New StringBuilder
            ErrorBuilder.AppendLine("Error occurred while calculating Vectors! Unable to process request.")
            ErrorBuilder.AppendLine("Description: " & ex.Message.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Computes the predicted time and its limits in four passes over intModelID: the D-value or
    ''' its log (dblTBX), the limit half-widths (dblLcl), the prediction for the requested reduction
    ''' (dblYhat), and the mean and individual limits. It then writes output 0, converts to hours or
    ''' seconds when that radio button is checked, and calls GraphData, which relies on the fields
    ''' left here. If any step throws, including GraphData, it shows a message and returns False.
    ''' </summary>
    Private Function CalculateData() As Boolean
        Dim TbValue As Double                   'log intercept of the 2021131 model
        Dim Db As Double                        'log slope of the 2021131 model

        'Initialize
        dblTBX = 0
        ' These resets stop values from a previous model or run from leaking into a branch that
        ' does not assign them. dblLcl and the four limit fields are not reset here.
        dblXBX = 0
        dblYhat = 0
        DvalueUpper = 0
        DvalueLower = 0

        Try
            'Compute solution and BX part of the variance
            Select Case intModelID
                ' Matrix models: dblXBMat = x'B, then dblXBX = x'Bx (the variance part) and dblTBX
                ' = x'T (the linear predictor). The same intaBMatY bound is used for both rows and
                ' columns of B.
                Case 20, 21, 22, 202110, 202111, 23 To 26              'Valid for all standard models
                    For i = 0 To FormConfig.intaBMatY
                        FormConfig.dblXBMat(i) = 0
                        For j = 0 To FormConfig.intaBMatY
                            FormConfig.dblXBMat(i) += FormConfig.dblVectX(j) * FormConfig.dblBMat(j, i)
                        Next
                    Next
                    'Compute solution line and variance
                    For i = 0 To FormConfig.intaBMatY
                        dblXBX += FormConfig.dblVectX(i) * FormConfig.dblXBMat(i)
                        dblTBX += FormConfig.dblVectX(i) * FormConfig.dblTMat(i)
                    Next i
                ' Closed-form log-scale model centred at m1 = 60. At m1 = 60 every (m1 − 60) term
                ' drops out, leaving TbValue = 2.815 + 0.038·m4·m2 and Db = 0.01 + 0.096·m2.
                Case 2021131 'Raw Meat and Poultry, Updated Date 4/1/2021

                    Dim m1, m2, m3, m4, Y_00, Y_01, Y_20, Y_02, Y_11, Dbb_00, Dbb_01, Dbb_11, LogReduction As Double

                    m1 = CDbl(inptArray(0).Val)
                    m2 = CDbl(inptArray(1).Val)
                    m3 = CDbl(inptArray(2).Val)
                    m4 = CDbl(inptArray(3).Val)
                    Dim b0 As Double = 2.815
                    Y_00 = -0.338
                    Y_01 = -0.008
                    Y_20 = 0.031
                    Y_02 = -0.185
                    Y_11 = 0.038
                    ' TbValue is the intercept on the log scale: quadratic and interaction terms
                    ' in (m1 − 60), plus an m4 × m2 interaction.
                    TbValue = b0 +
                             (Y_00 * (m1 - 60)) +
                             (Y_01 * (m1 - 60) ^ 2) +
                             (Y_20 * m2 * (m1 - 60)) +
                             (Y_02 * m3 * (m1 - 60)) +
                             (Y_11 * m4 * m2)

                    Dim Dbb_0 As Double = 0.01
                    Dbb_00 = -0.002
                    Dbb_01 = 0.096
                    Dbb_11 = -0.083

                    ' The prediction step divides ln(R) by e^Db, so a larger Db reduces how much
                    ' the requested reduction R moves the predicted log time.
                    Db = Dbb_0 +
                         (Dbb_00 * (m1 - 60) ^ 2) +
                         (Dbb_01 * m2) +
                         (Dbb_11 * (m1 - 60) * m3)

                    ' With LogReduction = 1, Math.Log(1) is 0, so dblTBX equals TbValue. The
                    ' user's reduction from input 4 is applied later in the prediction pass.
                    LogReduction = 1
                    dblTBX = Math.Log(LogReduction) / Math.Exp(Db) + TbValue
                ' Computes the multiplier X and the exponent divisor B as exponentials of two
                ' polynomials in the four inputs. The prediction pass uses them as X × (ln(N0 /
                ' (N0 − R)))^(1/B).
                Case 2021135 'Raw Meat Poultry 'Updated 5/5/2021

                    ' The inputs are held as Decimal and converted to Double term by term in the
                    ' polynomials.
                    Dim x1, x2, x3, x4 As Decimal
                    Dim L0, Lb0 As Double

                    x1 = CDec(inptArray(0).Val)
                    x2 = CDec(inptArray(1).Val)
                    x3 = CDec(inptArray(2).Val)
                    x4 = CDec(inptArray(3).Val)

                    L0 = -23.74 +
                        (8.227 * CDbl(x4)) +
                        (12.79 * CDbl(x2)) -
                        (0.086 * CDbl(x3) * CDbl(x3)) -
                        (23.76 * CDbl(x4) * CDbl(x4)) -
                        (0.638 * CDbl(x2) * CDbl(x2)) -
                        (0.043 * CDbl(x2) * CDbl(x3)) +
                        (0.014 * CDbl(x3) * CDbl(x1)) -
                        (0.079 * CDbl(x2) * CDbl(x1))

                    ' X = e^L0, so L0 = 0 gives X = 1, and each unit added to L0 multiplies X by
                    ' about 2.718.
                    X = Math.Exp(L0)

                    Lb0 = 6.444 -
                          (0.627 * CDbl(x2)) -
                          (1.449 * CDbl(x3)) +
                          (0.076 * CDbl(x3) * CDbl(x3)) +
                          (0.115 * CDbl(x3) * CDbl(x2))

                    B = Math.Exp(Lb0)
                ' Each input is converted to a coded value, (value − centre) / step, before the
                ' polynomial; for example, x1 = 80 gives (80 − 75) / 5 = 1. At the centre point
                ' (75, 0.15, 6, 0.75) every coded value is 0, so TBC = 0.844, BW = 1/0.844 ≈ 1.185
                ' and dblTBX ≈ 71.1.
                Case 2021149 'Raw Meat Poultry
                    'Water Bath Models 
                    Dim x1, x2W, x3W, x4W As Decimal
                    Dim TBC, BW As Double

                    x1 = CDec(inptArray(0).Val)
                    ' The CDbl results are stored in variables declared as Decimal, so the coding
                    ' arithmetic below runs in Decimal before the polynomial converts back to
                    ' Double.
                    x2W = CDbl(inptArray(1).Val)
                    x3W = CDbl(inptArray(2).Val)
                    x4W = CDbl(inptArray(3).Val)
                    ' x2 water activity x3 pH x4 salt concentration
                    'need to convert values to code values first

                    x4W = ((x4W - 0.75) / 0.05)
                    x3W = ((x3W - 6) / 0.5)
                    x2W = ((x2W - 0.15) / 0.075)
                    ' A coded value of 1 or −1 is one step from the centre. For example, x3W = 6.5
                    ' codes to (6.5 − 6) / 0.5 = 1.
                    x1 = (x1 - 75) / 5
                    'TBC intercept
                    TBC = 0.844 +
                          (0.035 * CDbl(x4W)) +
                          (0.013 * CDbl(x3W)) +
                          (0.058 * CDbl(x2W)) +
                          (0.163 * CDbl(x1)) +
                          (0.006 * CDbl(x4W) * CDbl(x3W)) -
                          (0.0009 * CDbl(x4W) * CDbl(x2W)) -
                          (0.042 * CDbl(x2W) * CDbl(x3W)) +
                          (0.002 * CDbl(x4W) * CDbl(x1)) -
                          (0.031 * CDbl(x3W) * CDbl(x1)) +
                          (0.019 * CDbl(x2W) * CDbl(x1)) +
                          (0.008 * CDbl(x4W) * CDbl(x4W)) +
                          (0.04 * CDbl(x3W) * CDbl(x3W)) +
                          (0.005 * CDbl(x2W) * CDbl(x2W)) +
                          (0.011 * CDbl(x1) * CDbl(x1))
                    ' BW is the reciprocal of TBC and is scaled by 60 on the next line. For
                    ' example, TBC = 0.5 gives BW = 2 and dblTBX = 120.
                    BW = 1 / TBC
                    'Multiply by 60 to get the value in minutes
                    dblTBX = BW * 60
                ' Piecewise-linear D-value in input 0, through anchors of 62.42 at 90.5, 39.74 at
                ' 95 and 12.75 at 99 and above. For 92 it gives 62.42 − 5.04 × 1.5 = 54.86, and
                ' for 97 it gives 39.74 − 6.7475 × 2 = 26.245. An input below 90.5 matches no
                ' branch and leaves the D-value at 0.
                Case 2021177 'Raw Meat Poultry

                    Dim c, Dcase1Ta_Tp As Double
                    Dim x1G As Decimal

                    x1G = CDec(inptArray(0).Val)
                    ' The comparisons are exact Decimal tests, so 90.5 and 95 take their own
                    ' branches and return the anchor value unchanged.
                    If x1G = 90.5 Then
                        Dcase1Ta_Tp = 62.42
                    ElseIf x1G > 90.5 And x1G < 95 Then
                        c = 5.04 ' 62.42-39.74 = 22.68/(95-90.5) = 5.04
                        Dcase1Ta_Tp = 62.42 - (c * (x1G - 90.5))
                    ElseIf x1G = 95 Then
                        Dcase1Ta_Tp = 39.74
                    ElseIf x1G > 95 And x1G < 99 Then
                        c = 6.7475000000000005 ' 12.75-39.74 = -26.99 -26.99/(95-99) = 6.7475
                        Dcase1Ta_Tp = 39.74 - (c * (x1G - 95))
                    ElseIf x1G >= 99 Then
                        Dcase1Ta_Tp = 12.75
                    End If
                    dblTBX = Dcase1Ta_Tp

                ' Interpolates the D-value between tabulated values at 55, 57.5, 60 and 62.5 for
                ' the selected arginate level. Case < 57.5 also catches temperatures below 55 and
                ' extrapolates them along the first segment, and a temperature above 62.5 matches
                ' nothing, giving 0. For example, Control at 56 has slope (33.62 − 14.05) / 2.5 =
                ' 7.828, so D = 33.62 − 7.828 = 25.792.
                Case 2022176 'Ground Pork (Lauryl Arginate models are used for this code)

                    Dim tempLAE As Decimal              'User input Temperature value (Celsius)
                    Dim percentLAE As String            'Lauryl Arginate concentration
                    Dim slopeLAE1, Dvalue1, DLauric As Double
                    Dim range1_55o60 As Double

                    tempLAE = CDec(inptArray(0).Val)

                    ' SelectedItem holds the list text and is compared with the string cases
                    ' below. A text that is not listed leaves the slope and anchor at 0, and the
                    ' result is then 0.
                    percentLAE = ipLAE.cb.SelectedItem

                    ' Select Case tests its cases in order, so each exact anchor is caught by its
                    ' equality case, and each Case < n only receives values above the previous
                    ' anchor.
                    Select Case tempLAE
                        Case 55
                            Select Case percentLAE
                                Case "Control"
                                    DLauric = 33.62
                                Case "1000"
                                    DLauric = 31.86
                                Case "3000"
                                    DLauric = 16.71
                            End Select
                        Case < 57.5
                            range1_55o60 = 2.5
                            Select Case percentLAE
                                Case "Control"
                                    slopeLAE1 = ((33.62 - 14.05) / range1_55o60)
                                    Dvalue1 = 33.62
                                Case "1000"
                                    slopeLAE1 = ((31.86 - 12.46) / range1_55o60)
                                    Dvalue1 = 31.86
                                Case "3000"
                                    slopeLAE1 = ((16.71 - 9.2) / range1_55o60)
                                    Dvalue1 = 16.71
                            End Select
                            DLauric = Dvalue1 - (slopeLAE1 * (tempLAE - 55))
                        ' An exact 57.5 reaches this case because Case < 57.5 is false for it. The
                        ' same holds for 60 and 62.5 below.
                        Case 57.5
                            Select Case percentLAE
                                Case "Control"
                                    DLauric = 14.05
                                Case "1000"
                                    DLauric = 12.46
                                Case "3000"
                                    DLauric = 9.2
                            End Select
                        Case < 60
                            range1_55o60 = 2.5
                            Select Case percentLAE
                                Case "Control"
                                    slopeLAE1 = ((14.05 - 5.88) / range1_55o60)
                                    Dvalue1 = 14.05
                                Case "1000"
                                    slopeLAE1 = ((12.46 - 3.79) / range1_55o60)
                                    Dvalue1 = 12.46
                                Case "3000"
                                    slopeLAE1 = ((9.2 - 1.16) / range1_55o60)
                                    Dvalue1 = 9.2
                            End Select
                            DLauric = Dvalue1 - (slopeLAE1 * ((tempLAE) - 57.5))
                        Case 60
                            Select Case percentLAE
                                Case "Control"
                                    DLauric = 5.88
                                Case "1000"
                                    DLauric = 3.79
                                Case "3000"
                                    DLauric = 1.16
                            End Select
                        ' For example, 1000 ppm at 61 has slope (3.79 − 2.28) / 2.5 = 0.604, so D
                        ' = 3.79 − 0.604 = 3.186.
                        Case < 62.5
                            range1_55o60 = 2.5
                            Select Case percentLAE
                                Case "Control"
                                    slopeLAE1 = ((5.88 - 3.22) / range1_55o60)
                                    Dvalue1 = 5.88
                                Case "1000"
                                    slopeLAE1 = ((3.79 - 2.28) / range1_55o60)
                                    Dvalue1 = 3.79
                                Case "3000"
                                    slopeLAE1 = ((1.16 - 0.56) / range1_55o60)
                                    Dvalue1 = 1.16
                            End Select
                            DLauric = Dvalue1 - (slopeLAE1 * ((tempLAE) - 60))
                        Case 62.5
                            Select Case percentLAE
                                Case "Control"
                                    DLauric = 3.22
                                Case "1000"
                                    DLauric = 2.28
                                Case "3000"
                                    DLauric = 0.56
                            End Select
                    End Select
                    ' For this model dblTBX holds the D-value itself on a linear scale, and
                    ' GraphData multiplies it directly by each log decline.
                    dblTBX = DLauric

                ' Computes Lnt7DValue from the three inputs, then the D-value DBar as its
                ' exponential divided by 7. For example, Lnt7DValue = 2 gives e² / 7 ≈ 7.389 / 7 ≈
                ' 1.056. RNO2 divides the temperature term, so an RNO2 of 0 gives an infinite
                ' Double term rather than an exception.
                Case 2022129 'Processed Meats
                    Dim RNO2, TEMP2022129, NPCI2022129 As Decimal
                    ' These locals hide the class field B inside this case, so the B kept for
                    ' models 2021135 and 2023151 is not changed.
                    Dim A, B, C, D, E, DBar As Double

                    RNO2 = CDec(inptArray(0).Val)
                    TEMP2022129 = CDbl(inptArray(1).Val)
                    NPCI2022129 = CDbl(inptArray(2).Val)

                    A = 17.665
                    B = -0.24
                    C = -283.88
                    D = 2.582
                    E = -0.397

                    ' Lnt7DValue stays in its class field so that the limit pass can add and
                    ' subtract 0.985096 from it.
                    Lnt7DValue = A +
                           (B * CDbl(RNO2)) +
                           (C * CDbl(TEMP2022129) / CDbl(RNO2)) +
                           (D * CDbl(TEMP2022129) ^ 2) +
                           (E * CDbl(NPCI2022129))
                    DBar = Math.Exp(Lnt7DValue) / 7
                    dblTBX = DBar

                ' A two-input version of the 2021135 approach: X and B are exponentials of
                ' polynomials in input 0, input 1 and their product. The prediction pass uses X ×
                ' (R × ln 10)^(1/B).
                Case 2023151 'Raw Meat Poultry
                    'Ground Beef
                    Dim xA, xB As Decimal
                    Dim L0_beef, Lb0_beef As Double

                    xA = CDec(inptArray(0).Val)
                    xB = CDec(inptArray(1).Val)

                    ' L0_beef is linear in xA and xB, plus their product as an interaction term.
                    ' For example, xA = 0 and xB = 0 leave only 45.64.
                    L0_beef = 45.64 - (0.773 * xA) - (6.994 * xB) + (0.118 * xA * xB)

                    X = Math.Exp(L0_beef)

                    Lb0_beef = 7.414 - (0.127 * xA) - (2.519 * xB) + (0.044 * xA * xB)

                    B = Math.Exp(Lb0_beef)

                Case 2023118       'Salmonella in Chicken. 
                    'The interface for this experiment has population, experiment and temperature inputs, and a log reduction input.
                    'The D-value differs based on the population, experiment and temperature levels.
                    Dim dblValue As Double

                    ' calDValue_2023118 is called three times with the same temperature and only
                    ' the result type changes, giving the mean D and then its upper and lower
                    ' values.
                    dblValue = calDValue_2023118(CDbl(ip2023118Temperature.cb.SelectedItem), enmResultType.Mean)

                    dblTBX = dblValue

                    'Calculate the limits
                    DvalueUpper = calDValue_2023118(CDbl(ip2023118Temperature.cb.SelectedItem), enmResultType.Upper)
                    DvalueLower = calDValue_2023118(CDbl(ip2023118Temperature.cb.SelectedItem), enmResultType.Lower)

            End Select

            'Compute LCL on the variance vs t-Value * SQroot( matrix T number * matrix-solution part of given variance(data point))
            dblLYhat = dblTBX
            ' dblLYhat has just been set equal to dblTBX for every model, and the prediction pass
            ' changes it only for models 20 and 2021131. This pass sets the half-widths dblLcl.
            Select Case intModelID
                ' Models 202110 and 202111 use fixed multipliers on the square roots. The Else
                ' branch builds its multiplier from dblTDegF(0) and the ratio of dblTMat at
                ' intaBMatX to dblDegF(0).
                Case 202110
                    dblLcl(0) = 0.43870972626925386 * Math.Sqrt(dblXBX)
                    dblLcl(1) = 0.43870972626925386 * Math.Sqrt(1 + dblXBX)
                Case 202111
                    'log10 Normal Model
                    dblLcl(0) = 2.872927683236386 * Math.Sqrt(dblXBX)
                    dblLcl(1) = 2.872927683236386 * Math.Sqrt(1 + dblXBX)
                Case 2022129
                    dblLcl(0) = 0                                                                ' Processed Meats
                    dblLcl(1) = 0
                ' The single-value models get zero half-widths. GraphData uses them for their LCL
                ' and UCL columns, which come out equal to the prediction.
                Case 2021131, 2021135, 2021149, 2021177, 2022176, 2023151 'Raw Meat and Poultry, 4/1/2021
                    dblLcl(0) = 0
                    dblLcl(1) = 0
                ' Model 2023118 leaves dblLcl as it was. Its limits come from DvalueLower and
                ' DvalueUpper instead.
                Case 2023118
                Case Else
                    ' The same multiplier is applied to the square root of dblXBX for the mean
                    ' line and to the square root of 1 + dblXBX for an individual value, so
                    ' element 1 is always the wider of the two.
                    dblLcl(0) = FormConfig.dblTDegF(0) * Math.Sqrt(FormConfig.dblTMat(FormConfig.intaBMatX) / FormConfig.dblDegF(0)) * Math.Sqrt(dblXBX)
                    dblLcl(1) = FormConfig.dblTDegF(0) * Math.Sqrt(FormConfig.dblTMat(FormConfig.intaBMatX) / FormConfig.dblDegF(0)) * Math.Sqrt(1 + dblXBX)

            End Select

            'Calculate D, Log and Upper and Lower Control Limits for different Models
            Select Case intModelID
                ' Prediction pass. Model 20 computes yhat = multiplier × e^dblTBX and resets
                ' dblLYhat to the natural log of that product.
                Case 20
                    dblYhat = FormConfig.dblVectTX(FormConfig.intNumParms + 1) * Math.Exp(dblTBX)
                    dblLYhat = Math.Log(dblYhat)

                ' Models 21, 22 and 23 To 26, and 202110 below, use the same product without
                ' changing dblLYhat.
                Case 21, 22, 23 To 26
                    dblYhat = FormConfig.dblVectTX(FormConfig.intNumParms + 1) * Math.Exp(dblTBX)

                Case 202110
                    dblYhat = FormConfig.dblVectTX(FormConfig.intNumParms + 1) * Math.Exp(dblTBX)
                ' The user's reduction R from input 4 replaces the 1 used earlier: ln(R) / e^Db +
                ' TbValue, then exponentiated. For R = 1 the result is e^TbValue; for example,
                ' TbValue = 2.815 gives about 16.7.
                Case 2021131 'Raw Meat Poultry, Updated 4/1/2021
                    targetLogReduction = CDbl(inptArray(4).Val)
                    dblLYhat = Math.Log(targetLogReduction) / Math.Exp(Db) + TbValue
                    dblYhat = Math.Exp(dblLYhat)
                Case 2021135 'Raw Meat and Poultry, Updated 5/6/2021
                    startingConcentration = CDec(inptArray(4).Val)
                    targetLogReduction = CDec(inptArray(5).Val)
                    ' Equal target and starting values would make the Decimal ratio N0 / (N0 − R)
                    ' divide by zero and throw. The target is therefore lowered by 0.1 and written
                    ' back to input 5 so the user sees the value actually used. A target above the
                    ' starting value makes the ratio negative, and Math.Log returns NaN.
                    If targetLogReduction = startingConcentration Then
                        targetLogReduction = startingConcentration - 0.1
                        inptArray(5).Val = targetLogReduction.ToString
                    End If
                    ' For example, N0 = 7 and R = 5 give ln(7 / 2) ≈ 1.253, and yhat = X ×
                    ' 1.253^(1/B).
                    dblYhat = X * (Math.Log(startingConcentration / (startingConcentration - targetLogReduction))) ^ (1 / B)
                Case 2023151 'Raw Meat and Poultry
                    startingConcentration = CDec(inptArray(2).Val)
                    targetLogReduction = CDec(inptArray(3).Val)
                    ' Same guard as for model 2021135, here applied to inputs 2 and 3.
                    If targetLogReduction = startingConcentration Then
                        targetLogReduction = startingConcentration - 0.1
                        inptArray(3).Val = targetLogReduction.ToString
                    End If
                    ' For example, R = 3 gives 3 × 2.3026 ≈ 6.908 inside the power, and yhat = X ×
                    ' 6.908^(1/B).
                    dblYhat = X * (targetLogReduction * Math.Log(10)) ^ (1 / B)

                ' Model 202111 works on a linear scale: yhat = multiplier × dblLYhat, where
                ' dblLYhat equals dblTBX, with no exponential.
                Case 202111
                    'Log10 Normal
                    dblYhat = FormConfig.dblVectTX(FormConfig.intNumParms + 1) * dblLYhat
                ' For these models dblLYhat is the D-value itself, so yhat is the input at the
                ' listed index times D. That index is 4 for 2021149, 1 for 2021177 and 2022176,
                ' and 3 for 2022129.
                Case 2021149 'Raw Meat and Poultry
                    dblYhat = inptArray(4).Val * dblLYhat
                Case 2021177 'Raw Meat Poultry
                    dblYhat = inptArray(1).Val * dblLYhat
                Case 2022176 'Ground Pork
                    dblYhat = inptArray(1).Val * dblLYhat
                Case 2022129 'Processed Meats
                    dblYhat = inptArray(3).Val * dblLYhat
                ' For example, Cocktail, Control and 55 with a log reduction of 3 give D = 17.45
                ' and yhat = 52.35.
                Case 2023118 'Salmonella in Chicken
                    dblYhat = ip2023118LogReduction.Val * dblLYhat
            End Select

            'Calculate Upper and Lower Control Limits

            Select Case intModelID
                ' Limits pass. Model 202111 adds and subtracts the half-widths on the same linear
                ' scale and then applies the input multiplier.
                Case 202111
                    'log10-normal model
                    dblLclM = FormConfig.dblVectTX(FormConfig.intNumParms + 1) * (dblLYhat - dblLcl(0))
                    dblUclM = FormConfig.dblVectTX(FormConfig.intNumParms + 1) * (dblLYhat + dblLcl(0))
                    dblLclI = FormConfig.dblVectTX(FormConfig.intNumParms + 1) * (dblLYhat - dblLcl(1))
                    dblUclI = FormConfig.dblVectTX(FormConfig.intNumParms + 1) * (dblLYhat + dblLcl(1))
                ' For the single-value models all four limits equal the prediction. Their limit
                ' outputs are blanked below.
                Case 2021131, 2021149, 2021177, 2022176, 2023151
                    'raw
                    dblLclM = dblYhat
                    dblUclM = dblYhat
                    dblLclI = dblYhat
                    dblUclI = dblYhat
                ' The 0.985096 is applied to Lnt7DValue before exponentiating, so the limits are
                ' Lnt7DValue's exponential times e^(∓0.985096), about 0.373 and 2.678 times it.
                ' The individual limits are set to 0.
                Case 2022129
                    Dim LCLt2022129 As Double
                    Dim UCLt2022129 As Double
                    LCLt2022129 = Math.Exp(Lnt7DValue - 0.9850960000000001) 'The limit is added on the log scale and then converted
                    UCLt2022129 = Math.Exp(Lnt7DValue + 0.9850960000000001)
                    dblLclM = LCLt2022129
                    dblUclM = UCLt2022129
                    dblLclI = 0
                    dblUclI = 0

                ' The limits are the log reduction times the lower and upper D. With the example
                ' above, 3 × (17.45 ∓ 1.48 × 1.65) gives 45.024 and 59.676.
                Case 2023118
                    dblLclM = ip2023118LogReduction.Val * DvalueLower
                    dblUclM = ip2023118LogReduction.Val * DvalueUpper
                    dblLclI = 0
                    dblUclI = 0

                ' Matrix models on the log scale: the half-widths are added to ln(yhat) and
                ' exponentiated, so the limits are yhat × e^(∓half-width).
                Case Else
                    dblLclM = Math.Exp(Math.Log(dblYhat) - dblLcl(0))
                    dblUclM = Math.Exp(Math.Log(dblYhat) + dblLcl(0))
                    dblLclI = Math.Exp(Math.Log(dblYhat) - dblLcl(1))
                    dblUclI = Math.Exp(Math.Log(dblYhat) + dblLcl(1))

            End Select

            'Display predicted line
            OutputArray(0).Val = Format(FormConfig.Round(dblYhat, 1), "###0.0")

            'Display LCL and UCL

            Select Case intModelID
                ' Only the prediction is shown for the single-value models. All other models show
                ' the mean limits, not the individual ones.
                Case 2021131, 2021135, 2021149, 2021177, 2022176, 2023151
                    'Raw
                    OutputArray(0).LCL = ""
                    OutputArray(0).UCL = ""
                Case Else
                    ' The limits are rounded to one decimal and shown with format ###0.0. For
                    ' example, 45.024 shows as 45.0.
                    OutputArray(0).LCL = Format(FormConfig.Round(dblLclM, 1), "###0.0")
                    OutputArray(0).UCL = Format(FormConfig.Round(dblUclM, 1), "###0.0")
            End Select

            'Update Time Scale so if user changes temp or values for the other input control, the time units of output changes with the choice.
            Select Case intModelID
                ' Time-unit pass. These models offer Hours and Minutes and divide by 60 when Hours
                ' is checked; for example, 52.35 shows as 0.9. The group below offers Minutes and
                ' Seconds and multiplies by 60 for Seconds. The radio texts set here also name
                ' ScaleSelected, the grid header and the chart axis, which are taken from them
                ' afterward.
                Case 20, 202110, 202111, 2021131, 2021135, 2021149, 2021177, 2022176, 2023118, 2023151
                    cmdSlow.Text = "Hours"
                    cmdFast.Text = "Minutes"
                    ' Only the displayed texts are converted. dblYhat and the limit fields keep
                    ' their unconverted values.
                    If cmdSlow.Checked Then
                        'Convert to hours
                        OutputArray(0).Val = Format(FormConfig.Round(dblYhat / 60, 1), "###0.0")
                        OutputArray(0).LCL = Format(FormConfig.Round(dblLclM / 60, 1), "###0.0")
                        OutputArray(0).UCL = Format(FormConfig.Round(dblUclM / 60, 1), "###0.0")
                    End If
                ' A model listed in neither case keeps the radio texts left by the previous model
                ' and gets no conversion.
                Case 21, 22, 2022129, 23 To 26
                    cmdSlow.Text = "Minutes"
                    cmdFast.Text = "Seconds"
                    ' For example, 2.5 in the base unit shows as 150.0 when Seconds is checked.
                    If cmdFast.Checked Then
                        'Convert to seconds
                        OutputArray(0).Val = Format(FormConfig.Round(dblYhat * 60, 1), "###0.0")
                        OutputArray(0).LCL = Format(FormConfig.Round(dblLclM * 60, 1), "###0.0")
                        OutputArray(0).UCL = Format(FormConfig.Round(dblUclM * 60, 1), "###0.0")
                    End If
            End Select

            'highlight the scale selected.
            ScaleSelected.Text = IIf(cmdSlow.Checked, cmdSlow.Text, cmdFast.Text)
            'show graph
            groupOptions.Visible = GraphData()
            ' Reached only after GraphData returned True. If graphing throws, control goes to the
            ' Catch instead and groupOptions is not updated.
            Return True
        Catch ex As Exception
            ErrorBuilder = New StringBuilder
            ErrorBuilder.AppendLine("Error occurred while calculating! Unable to process request.")
            ErrorBuilder.AppendLine("Description: " & ex.Message.ToString)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Looks up the D-value for model 2023118 from a table keyed by population, temperature and
    ''' experiment; population and experiment are read from the ip2023118 combos, and the
    ''' temperature is passed in. Mean returns the table value, and Upper or Lower add or subtract
    ''' the spread times zvalue. For example, Cocktail, Control at 55 gives 17.45 ± 1.48 × 1.65 =
    ''' 17.45 ± 2.442. A text or temperature with no matching case leaves the result at 0.
    ''' </summary>
    Private Function calDValue_2023118(Temp As Double, ResultType As enmResultType) As Double
        Dim ipPopulation As Integer
        Dim ipExperiment As Integer
        Dim DValueResult As Double

        'Translate user interface values to equation value constants.
        'Start with UI Population Combobox
        Select Case ip2023118Population.cb.SelectedItem
            ' SelectedItem is the list text held as an Object. It matches these string cases
            ' without regard to case under Option Compare Text, and an unmatched text leaves
            ' ipPopulation at 0, which no branch below handles.
            Case "Cocktail"
                ipPopulation = 1
            Case "Major"
                ipPopulation = 2
            Case "Resistant"
                ipPopulation = 3
        End Select
        'UI Experiment Combobox
        Select Case ip2023118Experiment.cb.SelectedItem
            ' An unmatched experiment text leaves ipExperiment at its default 0, so it is looked
            ' up as Control.
            Case "Control"
                ipExperiment = 0
            Case "0.1% trans-cinnamaldehyde"
                ipExperiment = 11
            Case "0.5% trans-cinnamaldehyde"
                ipExperiment = 12
            Case "1% trans-cinnamaldehyde"
                ipExperiment = 13
            Case "0.1% carvacrol"
                ipExperiment = 21
            Case "0.5% carvacrol"
                ipExperiment = 22
            Case "1.0% carvacrol"
                ipExperiment = 23
        End Select
        'UI Temperature Combobox
        'Going with Temp for case statement numerical value

        'Configured value for the limit estimation.
        Dim zvalue As Double = 1.65

        'Use case statements to return DValueResult
        Select Case ipPopulation
            ' The cases are nested as population, temperature, experiment and result type, and the
            ' table has a row for each of the three populations, four temperatures and seven
            ' experiments. Temp is compared exactly, so 55 matches but 56 falls through and
            ' returns 0.
            Case 1
                Select Case Temp
                    Case 55
                        Select Case ipExperiment
                            Case 0
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 17.45
                                    Case enmResultType.Upper
                                        DValueResult = 17.45 + (1.48 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 17.45 - (1.48 * zvalue)
                                End Select
                            Case 11
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 14.74
                                    Case enmResultType.Upper
                                        DValueResult = 14.74 + (0.11 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 14.74 - (0.11 * zvalue)
                                End Select
                            Case 12
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 10.73
                                    Case enmResultType.Upper
                                        DValueResult = 10.73 + (0.87 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 10.73 - (0.87 * zvalue)
                                End Select
                            Case 13
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 2.68
                                    Case enmResultType.Upper
                                        DValueResult = 2.68 + (0.07 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 2.68 - (0.07 * zvalue)
                                End Select
                            Case 21
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 13.6
                                    Case enmResultType.Upper
                                        DValueResult = 13.6 + (0.42 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 13.6 - (0.42 * zvalue)
                                End Select
                            Case 22
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 2.84
                                    Case enmResultType.Upper
                                        DValueResult = 2.84 + (0.1 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 2.84 - (0.1 * zvalue)
                                End Select
                            Case 23
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 1.04
                                    Case enmResultType.Upper
                                        ' With a spread of 0, Mean, Upper and Lower all return
                                        ' 1.04, so the graph's LCL and UCL columns equal its
                                        ' prediction.
                                        DValueResult = 1.04 + (0 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 1.04 - (0 * zvalue)
                                End Select
                        End Select
                    Case 60
                        Select Case ipExperiment
                            Case 0
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 2.89
                                    Case enmResultType.Upper
                                        DValueResult = 2.89 + (0.07 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 2.89 - (0.07 * zvalue)
                                End Select
                            Case 11
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 2.25
                                    Case enmResultType.Upper
                                        DValueResult = 2.25 + (0.04 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 2.25 - (0.04 * zvalue)
                                End Select
                            Case 12
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.9
                                    Case enmResultType.Upper
                                        DValueResult = 0.9 + (0.13 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.9 - (0.13 * zvalue)
                                End Select
                            Case 13
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.87
                                    Case enmResultType.Upper
                                        DValueResult = 0.87 + (0.02 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.87 - (0.02 * zvalue)
                                End Select
                            Case 21
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 1.05
                                    Case enmResultType.Upper
                                        DValueResult = 1.05 + (0.11 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 1.05 - (0.11 * zvalue)
                                End Select
                            Case 22
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.57
                                    Case enmResultType.Upper
                                        DValueResult = 0.57 + (0.01 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.57 - (0.01 * zvalue)
                                End Select
                            Case 23
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.2
                                    Case enmResultType.Upper
                                        ' A zero spread again makes all three result types return
                                        ' the mean, here 0.2.
                                        DValueResult = 0.2 + (0 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.2 - (0 * zvalue)
                                End Select
                        End Select
                    Case 65
                        Select Case ipExperiment
                            Case 0
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.75
                                    Case enmResultType.Upper
                                        DValueResult = 0.75 + (0.01 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.75 - (0.01 * zvalue)
                                End Select
                            Case 11
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.67
                                    Case enmResultType.Upper
                                        DValueResult = 0.67 + (0.01 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.67 - (0.01 * zvalue)
                                End Select
                            Case 12
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.65
                                    Case enmResultType.Upper
                                        DValueResult = 0.65 + (0.01 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.65 - (0.01 * zvalue)
                                End Select
                            Case 13
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.64
                                    Case enmResultType.Upper
                                        DValueResult = 0.64 + (0 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.64 - (0 * zvalue)
                                End Select
                            Case 21
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.33
                                    Case enmResultType.Upper
                                        DValueResult = 0.33 + (0.01 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.33 - (0.01 * zvalue)
                                End Select
                            Case 22
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.15
                                    Case enmResultType.Upper
                                        DValueResult = 0.15 + (0.01 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.15 - (0.01 * zvalue)
                                End Select
                            Case 23
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.09
                                    Case enmResultType.Upper
                                        DValueResult = 0.09 + (0.01 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.09 - (0.01 * zvalue)
                                End Select
                        End Select
                    Case 71
                        Select Case ipExperiment
                            Case 0
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.29
                                    Case enmResultType.Upper
                                        DValueResult = 0.29 + (0.02 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.29 - (0.02 * zvalue)
                                End Select
                            Case 11
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.22
                                    Case enmResultType.Upper
                                        DValueResult = 0.22 + (0.01 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.22 - (0.01 * zvalue)
                                End Select
                            Case 12
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.21
                                    Case enmResultType.Upper
                                        DValueResult = 0.21 + (0.06 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.21 - (0.06 * zvalue)
                                End Select
                            Case 13
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.15
                                    Case enmResultType.Upper
                                        DValueResult = 0.15 + (0.01 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.15 - (0.01 * zvalue)
                                End Select
                            Case 21
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.1
                                    Case enmResultType.Upper
                                        DValueResult = 0.1 + (0.01 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.1 - (0.01 * zvalue)
                                End Select
                            Case 22
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.06
                                    Case enmResultType.Upper
                                        DValueResult = 0.06 + (0 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.06 - (0 * zvalue)
                                End Select
                            Case 23
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.04
                                    Case enmResultType.Upper
                                        DValueResult = 0.04 + (0 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.04 - (0 * zvalue)
                                End Select

                        End Select
                End Select
            ' The Major population rows follow the same layout: temperature, then experiment, then
            ' result type.
            Case 2
                Select Case Temp
                    Case 55
                        Select Case ipExperiment
                            Case 0
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 13.52
                                    Case enmResultType.Upper
                                        DValueResult = 13.52 + (0.84 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 13.52 - (0.84 * zvalue)
                                End Select
                            Case 11
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 11.07
                                    Case enmResultType.Upper
                                        DValueResult = 11.07 + (2.32 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 11.07 - (2.32 * zvalue)
                                End Select
                            Case 12
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 3.63
                                    Case enmResultType.Upper
                                        DValueResult = 3.63 + (0.33 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 3.63 - (0.33 * zvalue)
                                End Select
                            Case 13
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 1.67
                                    Case enmResultType.Upper
                                        DValueResult = 1.67 + (0.05 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 1.67 - (0.05 * zvalue)
                                End Select
                            Case 21
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 10.35
                                    Case enmResultType.Upper
                                        DValueResult = 10.35 + (0.49 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 10.35 - (0.49 * zvalue)
                                End Select
                            Case 22
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 1.94
                                    Case enmResultType.Upper
                                        DValueResult = 1.94 + (0.11 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 1.94 - (0.11 * zvalue)
                                End Select
                            Case 23
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.4
                                    Case enmResultType.Upper
                                        DValueResult = 0.4 + (0.1 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.4 - (0.1 * zvalue)
                                End Select
                        End Select
                    Case 60
                        Select Case ipExperiment
                            Case 0
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 2.13
                                    Case enmResultType.Upper
                                        DValueResult = 2.13 + (0.2 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 2.13 - (0.2 * zvalue)
                                End Select
                            Case 11
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 1.65
                                    Case enmResultType.Upper
                                        DValueResult = 1.65 + (0.31 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 1.65 - (0.31 * zvalue)
                                End Select
                            Case 12
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.62
                                    Case enmResultType.Upper
                                        DValueResult = 0.62 + (0.1 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.62 - (0.1 * zvalue)
                                End Select
                            Case 13
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.5
                                    Case enmResultType.Upper
                                        DValueResult = 0.5 + (0.14 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.5 - (0.14 * zvalue)
                                End Select
                            Case 21
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.5
                                    Case enmResultType.Upper
                                        DValueResult = 0.5 + (0.07 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.5 - (0.07 * zvalue)
                                End Select
                            Case 22
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.42
                                    Case enmResultType.Upper
                                        DValueResult = 0.42 + (0.1 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.42 - (0.1 * zvalue)
                                End Select
                            Case 23
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.16
                                    Case enmResultType.Upper
                                        DValueResult = 0.16 + (0.02 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.16 - (0.02 * zvalue)
                                End Select
                        End Select
                    Case 65
                        Select Case ipExperiment
                            Case 0
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.73
                                    Case enmResultType.Upper
                                        DValueResult = 0.73 + (0.02 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.73 - (0.02 * zvalue)
                                End Select
                            Case 11
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.58
                                    Case enmResultType.Upper
                                        DValueResult = 0.58 + (0.01 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.58 - (0.01 * zvalue)
                                End Select
                            Case 12
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.49
                                    Case enmResultType.Upper
                                        DValueResult = 0.49 + (0.06 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.49 - (0.06 * zvalue)
                                End Select
                            Case 13
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.35
                                    Case enmResultType.Upper
                                        DValueResult = 0.35 + (0.18 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.35 - (0.18 * zvalue)
                                End Select
                            Case 21
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.2
                                    Case enmResultType.Upper
                                        DValueResult = 0.2 + (0.02 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.2 - (0.02 * zvalue)
                                End Select
                            Case 22
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.11
                                    Case enmResultType.Upper
                                        DValueResult = 0.11 + (0.03 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.11 - (0.03 * zvalue)
                                End Select
                            Case 23
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.04
                                    Case enmResultType.Upper
                                        DValueResult = 0.04 + (0 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.04 - (0 * zvalue)
                                End Select
                        End Select
                    Case 71
                        Select Case ipExperiment
                            Case 0
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.15
                                    Case enmResultType.Upper
                                        DValueResult = 0.15 + (0.01 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.15 - (0.01 * zvalue)
                                End Select
                            Case 11
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.12
                                    Case enmResultType.Upper
                                        DValueResult = 0.12 + (0.01 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.12 - (0.01 * zvalue)
                                End Select
                            Case 12
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.08
                                    Case enmResultType.Upper
                                        DValueResult = 0.08 + (0.03 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.08 - (0.03 * zvalue)
                                End Select
                            Case 13
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.07
                                    Case enmResultType.Upper
                                        DValueResult = 0.07 + (0.01 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.07 - (0.01 * zvalue)
                                End Select
                            Case 21
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.5
                                    Case enmResultType.Upper
                                        DValueResult = 0.5 + (0 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.5 - (0 * zvalue)
                                End Select
                            Case 22
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.02
                                    Case enmResultType.Upper
                                        DValueResult = 0.02 + (0 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.02 - (0 * zvalue)
                                End Select
                            Case 23
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.03
                                    Case enmResultType.Upper
                                        DValueResult = 0.03 + (0.01 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.03 - (0.01 * zvalue)
                                End Select
                        End Select
                End Select
            ' The Resistant population rows use the same layout and the same zvalue multiplier as
            ' the other two populations.
            Case 3
                Select Case Temp
                    Case 55
                        Select Case ipExperiment
                            Case 0
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 51.99
                                    Case enmResultType.Upper
                                        DValueResult = 51.99 + (2.66 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 51.99 - (2.66 * zvalue)
                                End Select
                            Case 11
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 26.02
                                    Case enmResultType.Upper
                                        DValueResult = 26.02 + (0.17 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 26.02 - (0.17 * zvalue)
                                End Select
                            Case 12
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 25.13
                                    Case enmResultType.Upper
                                        DValueResult = 25.13 + (2.55 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 25.13 - (2.55 * zvalue)
                                End Select
                            Case 13
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 11.86
                                    Case enmResultType.Upper
                                        DValueResult = 11.86 + (1.71 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 11.86 - (1.71 * zvalue)
                                End Select
                            Case 21
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 28.95
                                    Case enmResultType.Upper
                                        DValueResult = 28.95 + (0.28 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 28.95 - (0.28 * zvalue)
                                End Select
                            Case 22
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 10.58
                                    Case enmResultType.Upper
                                        DValueResult = 10.58 + (1.8 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 10.58 - (1.8 * zvalue)
                                End Select
                            Case 23
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 7.93
                                    Case enmResultType.Upper
                                        DValueResult = 7.93 + (0.96 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 7.93 - (0.96 * zvalue)
                                End Select
                        End Select
                    Case 60
                        Select Case ipExperiment
                            Case 0
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 6.3
                                    Case enmResultType.Upper
                                        DValueResult = 6.3 + (1.97 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 6.3 - (1.97 * zvalue)
                                End Select
                            Case 11
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 3.06
                                    Case enmResultType.Upper
                                        DValueResult = 3.06 + (0.01 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 3.06 - (0.01 * zvalue)
                                End Select
                            Case 12
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 3.12
                                    Case enmResultType.Upper
                                        DValueResult = 3.12 + (1.63 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 3.12 - (1.63 * zvalue)
                                End Select
                            Case 13
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 3.34
                                    Case enmResultType.Upper
                                        DValueResult = 3.34 + (0.11 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 3.34 - (0.11 * zvalue)
                                End Select
                            Case 21
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 1.92
                                    Case enmResultType.Upper
                                        DValueResult = 1.92 + (0.37 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 1.92 - (0.37 * zvalue)
                                End Select
                            Case 22
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 1.75
                                    Case enmResultType.Upper
                                        DValueResult = 1.75 + (0.45 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 1.75 - (0.45 * zvalue)
                                End Select
                            Case 23
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 1.04
                                    Case enmResultType.Upper
                                        DValueResult = 1.04 + (0.13 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 1.04 - (0.13 * zvalue)
                                End Select
                        End Select
                    Case 65
                        Select Case ipExperiment
                            Case 0
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 1.12
                                    Case enmResultType.Upper
                                        DValueResult = 1.12 + (0.4 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 1.12 - (0.4 * zvalue)
                                End Select
                            Case 11
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 1.8
                                    Case enmResultType.Upper
                                        DValueResult = 1.8 + (0.28 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 1.8 - (0.28 * zvalue)
                                End Select
                            Case 12
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 1.05
                                    Case enmResultType.Upper
                                        DValueResult = 1.05 + (0.31 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 1.05 - (0.31 * zvalue)
                                End Select
                            Case 13
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.98
                                    Case enmResultType.Upper
                                        DValueResult = 0.98 + (0.3 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.98 - (0.3 * zvalue)
                                End Select
                            Case 21
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.81
                                    Case enmResultType.Upper
                                        DValueResult = 0.81 + (0.28 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.81 - (0.28 * zvalue)
                                End Select
                            Case 22
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.74
                                    Case enmResultType.Upper
                                        DValueResult = 0.74 + (0 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.74 - (0 * zvalue)
                                End Select
                            Case 23
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.04
                                    Case enmResultType.Upper
                                        DValueResult = 0.04 + (0.01 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.04 - (0.01 * zvalue)
                                End Select
                        End Select
                    Case 71
                        Select Case ipExperiment
                            Case 0
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 1.49
                                    Case enmResultType.Upper
                                        DValueResult = 1.49 + (0.6 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 1.49 - (0.6 * zvalue)
                                End Select
                            Case 11
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.6
                                    Case enmResultType.Upper
                                        DValueResult = 0.6 + (0.12 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.6 - (0.12 * zvalue)
                                End Select
                            Case 12
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.51
                                    Case enmResultType.Upper
                                        DValueResult = 0.51 + (0.01 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.51 - (0.01 * zvalue)
                                End Select
                            Case 13
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.24
                                    Case enmResultType.Upper
                                        DValueResult = 0.24 + (0 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.24 - (0 * zvalue)
                                End Select
                            Case 21
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.36
                                    Case enmResultType.Upper
                                        DValueResult = 0.36 + (0.11 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.36 - (0.11 * zvalue)
                                End Select
                            Case 22
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.1
                                    Case enmResultType.Upper
                                        DValueResult = 0.1 + (0.01 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.1 - (0.01 * zvalue)
                                End Select
                            Case 23
                                Select Case ResultType
                                    Case enmResultType.Mean
                                        DValueResult = 0.15
                                    Case enmResultType.Upper
                                        DValueResult = 0.15 + (0.01 * zvalue)
                                    Case enmResultType.Lower
                                        DValueResult = 0.15 - (0.01 * zvalue)
                                End Select
                        End Select
                End Select
        End Select

        ' DValueResult is 0 when any level fails to match. CalculateData then multiplies that 0 by
        ' the log reduction, so the displayed time is 0.
        Return DValueResult
    End Function

    ''' <summary>
    ''' Fills FormConfig.PMPTable with up to 51 rows of log decline against time from the current
    ''' results, then draws the chart. For each step value 10 to 60, the log decline is value/10 +
    ''' (value − 10)/25, running 1, 1.14, 1.28 up to 8; models 20 and 202110 use value/10, running 1
    ''' to 6. The time is that log decline combined with the D-value on the model's own scale, then
    ''' divided or multiplied by Tsc for the chosen unit. Models 2021135 and 2023151 keep only the
    ''' rows below the starting value.
    ''' </summary>
    Private Function GraphData() As Boolean
        'load the graph.
        'Clean instance of the table before loading it with new values:
        FormConfig.AGdat = New GraphicType
        ' A new GraphicType has just replaced the previous one, and XLow, XHigh and Tsc are then
        ' set on the new object.
        FormConfig.AddGrowthTable()                                                                  'Dynamic table names, instead of set table names

        ' Column 1 is the time column (colLog), so its header shows the unit in use.
        ModelData.Columns(1).HeaderText = IIf(cmdSlow.Checked, cmdSlow.Text, cmdFast.Text)

        Select Case intModelID
            Case 20, 202110, 202111, 2021131, 2021135, 2021149, 2021177, 2022176, 2023118, 2023151
                ' Tsc converts to the displayed unit. For the first group it is 60 when Hours is
                ' checked, and the branches below divide by it. For the second group it is 60 when
                ' Seconds is checked, and the fallback branch multiplies by it. Otherwise it is 1.
                FormConfig.AGdat.Tsc = IIf(cmdSlow.Checked, 60, 1)
            Case 21, 22, 2022129, 23 To 26
                FormConfig.AGdat.Tsc = IIf(cmdFast.Checked, 60, 1)
        End Select
        FormConfig.AGdat.XLow = 0
        ' Model 20 plots log declines from 1 to 6 and gets an axis ending at 6. Every other model
        ' gets 8.
        FormConfig.AGdat.XHigh = IIf(intModelID = 20, 6, 8)
        Try
            ' Calculate the points on the graphics and the table
            Dim value As Integer = 10
            ' value is an Integer counter, and each row's log decline is derived from it directly
            ' rather than accumulated, so rounding errors do not build up along the rows.
            Do While value <= 60
                If intModelID = 2021135 Then
                    ' TotalHours carries the x value and TotalLOG the predicted time. The row
                    ' stores them in colHours and colLog.
                    FormConfig.AGdat.TotalHours = ((value / 10) + ((value - 10) / 10 * 2 / 5)) 'this = log decline
                    targetLogReduction = FormConfig.AGdat.TotalHours
                    ' A row at or above the starting value would give a zero or negative ratio. It
                    ' leaves TotalLOG at the previous row's value (0 if the first row already
                    ' fails), and the test after ThermalHigh leaves that row out of the table.
                    If targetLogReduction < startingConcentration Then
                        ' Divided by Tsc, so with Hours checked each time is shown as minutes /
                        ' 60.
                        FormConfig.AGdat.TotalLOG = X * (Math.Log(startingConcentration / (startingConcentration - targetLogReduction))) ^ (1 / B) / FormConfig.AGdat.Tsc
                    ElseIf value = 10 Then
                        FormConfig.AGdat.TotalLOG = 0
                    End If
                    ' The limit columns copy the prediction, so the hidden LCL and UCL columns
                    ' match colLog for this model.
                    FormConfig.AGdat.TotalLCL = FormConfig.AGdat.TotalLOG
                    FormConfig.AGdat.TotalUCL = FormConfig.AGdat.TotalLOG
                ElseIf intModelID = 2023151 Then
                    FormConfig.AGdat.TotalHours = ((value / 10) + ((value - 10) / 10 * 2 / 5)) 'this = log decline
                    targetLogReduction = FormConfig.AGdat.TotalHours
                    If targetLogReduction < startingConcentration Then
                        FormConfig.AGdat.TotalLOG = X * (targetLogReduction * Math.Log(10)) ^ (1 / B) / FormConfig.AGdat.Tsc
                    ElseIf value = 10 Then
                        FormConfig.AGdat.TotalLOG = 0
                    End If
                    FormConfig.AGdat.TotalLCL = FormConfig.AGdat.TotalLOG
                    FormConfig.AGdat.TotalUCL = FormConfig.AGdat.TotalLOG
                ElseIf intModelID = 2021149 Or intModelID = 2021177 Or intModelID = 2022176 Then
                    FormConfig.AGdat.TotalHours = ((value / 10) + ((value - 10) / 10 * 2 / 5)) 'this = log decline
                    FormConfig.AGdat.TotalLOG = FormConfig.AGdat.TotalHours * dblTBX / FormConfig.AGdat.Tsc
                    FormConfig.AGdat.TotalLCL = FormConfig.AGdat.TotalHours * (dblTBX - dblLcl(0)) / FormConfig.AGdat.Tsc
                    FormConfig.AGdat.TotalUCL = FormConfig.AGdat.TotalHours * (dblTBX + dblLcl(0)) / FormConfig.AGdat.Tsc
                ElseIf intModelID = 2023118 Then       'Salmonella in Chicken Model
                    FormConfig.AGdat.TotalHours = ((value / 10) + ((value - 10) / 10 * 2 / 5)) 'this = log decline
                    FormConfig.AGdat.TotalLOG = FormConfig.AGdat.TotalHours * dblTBX / FormConfig.AGdat.Tsc
                    FormConfig.AGdat.TotalLCL = FormConfig.AGdat.TotalHours * DvalueLower / FormConfig.AGdat.Tsc
                    FormConfig.AGdat.TotalUCL = FormConfig.AGdat.TotalHours * DvalueUpper / FormConfig.AGdat.Tsc
                ElseIf intModelID = 20 Or intModelID = 202110 Then
                    FormConfig.AGdat.TotalHours = (value / 10) 'this = log decline
                    FormConfig.AGdat.TotalLOG = FormConfig.AGdat.TotalHours * Math.Exp(dblTBX) / FormConfig.AGdat.Tsc
                    FormConfig.AGdat.TotalLCL = FormConfig.AGdat.TotalHours * Math.Exp(dblTBX - dblLcl(0)) / FormConfig.AGdat.Tsc
                    FormConfig.AGdat.TotalUCL = FormConfig.AGdat.TotalHours * Math.Exp(dblTBX + dblLcl(0)) / FormConfig.AGdat.Tsc
                ElseIf intModelID = 2021131 Then
                    FormConfig.AGdat.TotalHours = ((value / 10) + ((value - 10) / 10 * 2 / 5))
                    FormConfig.AGdat.TotalLOG = FormConfig.AGdat.TotalHours * Math.Exp(dblTBX) / FormConfig.AGdat.Tsc
                    FormConfig.AGdat.TotalLCL = FormConfig.AGdat.TotalHours * Math.Exp(dblTBX - dblLcl(0)) / FormConfig.AGdat.Tsc
                    FormConfig.AGdat.TotalUCL = FormConfig.AGdat.TotalHours * Math.Exp(dblTBX + dblLcl(0)) / FormConfig.AGdat.Tsc
                ElseIf intModelID = 202111 Then
                    FormConfig.AGdat.TotalHours = ((value / 10) + ((value - 10) / 10 * 2 / 5))
                    FormConfig.AGdat.TotalLOG = FormConfig.AGdat.TotalHours * dblTBX / FormConfig.AGdat.Tsc
                    FormConfig.AGdat.TotalLCL = FormConfig.AGdat.TotalHours * (dblTBX - dblLcl(0)) / FormConfig.AGdat.Tsc
                    FormConfig.AGdat.TotalUCL = FormConfig.AGdat.TotalHours * (dblTBX + dblLcl(0)) / FormConfig.AGdat.Tsc
                Else
                    'Used for log10
                    FormConfig.AGdat.TotalHours = ((value / 10) + ((value - 10) / 10 * 2 / 5))
                    ' Reached by every model not named above, including 21 to 26 and 2022129. This
                    ' branch multiplies by Tsc, matching the Seconds conversion of that group.
                    FormConfig.AGdat.TotalLOG = FormConfig.AGdat.TotalHours * Math.Exp(dblLYhat) * FormConfig.AGdat.Tsc
                    FormConfig.AGdat.TotalLCL = FormConfig.AGdat.TotalHours * Math.Exp(dblLYhat - dblLcl(0)) * FormConfig.AGdat.Tsc
                    FormConfig.AGdat.TotalUCL = FormConfig.AGdat.TotalHours * Math.Exp(dblLYhat + dblLcl(0)) * FormConfig.AGdat.Tsc
                End If

                ' Called once per point, after its totals are set and before the row is stored.
                FormConfig.AGdat.ThermalHigh()

                ' And binds tighter than OrElse, so the test reads: any other model, or 2021135 or
                ' 2023151 when the row's log decline is below the starting value. With a starting
                ' value of 5, the kept rows run from 1 to 4.92, 29 of them.
                If intModelID <> 2021135 And intModelID <> 2023151 OrElse intModelID = 2021135 And targetLogReduction < startingConcentration OrElse intModelID = 2023151 And targetLogReduction < startingConcentration Then
                    'leave out of the table the values that are out of bounds.
                    FormConfig.PMPTable.Rows.Add(FormConfig.Round(FormConfig.AGdat.TotalHours, 3), FormConfig.Round(FormConfig.AGdat.TotalLOG, 3), FormConfig.Round(FormConfig.AGdat.TotalLCL, 3), FormConfig.Round(FormConfig.AGdat.TotalUCL, 3))
                End If
                value = value + 1

            Loop
            ' The grid binds to the table's default view, and DisplayGraphic binds the chart
            ' series to the same view, so the table and the chart show the same rows.
            ModelData.DataSource = FormConfig.PMPTable.DefaultView

            Select Case intModelID
                ' The single-value models hide the LCL and UCL columns (2 and 3), although those
                ' columns still hold values.
                Case 2021131, 2021135, 2021149, 2021177, 2022176, 2023151
                    'Raw
                    ModelData.Columns(2).Visible = False
                    ModelData.Columns(3).Visible = False
                Case Else
                    ModelData.Columns(2).Visible = True
                    ModelData.Columns(3).Visible = True
            End Select
            DisplayGraphic()
            Return True
        Catch ex As Exception
            ' Rethrows, so CalculateData's handler reports the error and returns False.
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Redraws ModelChart from PMPTable. It clears legends, series and titles, adds the log series
    ''' and, for models with limits, the LCL and UCL series in that order, then sets the title, axes
    ''' and legend. RetrievePoint depends on that order, because it addresses series 0, 1 and 2 by
    ''' index.
    ''' </summary>
    Private Sub DisplayGraphic()
        'display the graphic

        'Step 1: reset the chart
        ModelChart.Legends.Clear()
        ModelChart.Series.Clear()
        ModelChart.Titles.Clear()

        'Step 2:  Load the series and the data values
        Dim dataSeries As New Series()
        ' The series created on the line above is replaced by the configured series from oXML,
        ' which supplies its styling. Only the data binding and legend text are set here.
        dataSeries = oXML.RetrieveSeries("LOGSeries")
        ' X values come from colHours (log decline) and Y values from colLog (time).
        dataSeries.Points.DataBind(FormConfig.PMPTable.DefaultView, "colHours", "colLog", Nothing)
        dataSeries.LegendText = IIf(cmdSlow.Checked, cmdSlow.Text, cmdFast.Text)
        ModelChart.Series.Add(dataSeries)

        Select Case intModelID
            Case 2021131, 2021135, 2021149, 2021177, 2022176, 2023151
                'only one line on these models
            Case Else
                Dim dataSeriesLCL As New Series()
                dataSeriesLCL = oXML.RetrieveSeries("LCLSeries")
                dataSeriesLCL.Points.DataBind(FormConfig.PMPTable.DefaultView, "colHours", "colLCL", Nothing)
                ModelChart.Series.Add(dataSeriesLCL)

                ' Create a line UCL:
                Dim dataSeriesUCL As New Series()

                dataSeriesUCL = oXML.RetrieveSeries("UCLSeries")
                dataSeriesUCL.Points.DataBind(FormConfig.PMPTable.DefaultView, "colHours", "colUCL", Nothing)
                ModelChart.Series.Add(dataSeriesUCL)

        End Select
        'Step 3: caption the graph
        ModelChart.Titles.Add(oXML.ChartTitle(FormConfig.MenuOption.Title))
        FormTooltip.SetToolTip(ModelChart, "Model for " & FormConfig.MenuOption.Name)

        'Step 4:  define the chart area properties - min max value on each axis
        With ModelChart.ChartAreas.Item(0)
            ' The axis ranges come from AGdat: X from the XLow and XHigh set in GraphData, and Y
            ' from YLow and YHigh with ten intervals.
            .AxisX.Minimum = FormConfig.AGdat.XLow
            .AxisX.Maximum = FormConfig.AGdat.XHigh
            .AxisX.Interval = FormConfig.AGdat.XStep
            .AxisX.LabelStyle.Angle = -45
            .AxisX.Title = "Log Decline"
            .AxisY.Minimum = FormConfig.AGdat.YLow
            .AxisY.Maximum = FormConfig.AGdat.YHigh
            .AxisY.Interval = FormConfig.AGdat.YHigh / 10
            .AxisY.Title = IIf(cmdSlow.Checked, cmdSlow.Text, cmdFast.Text)
            ' For the first time-unit group, the Y labels show one decimal when Hours is checked
            ' and none for Minutes. Every other model uses the custom format "#####".
            If intModelID = 20 Or intModelID = 202110 Or intModelID = 202111 Or intModelID = 2021131 Or intModelID = 2021135 Or intModelID = 2021149 Or intModelID = 2021177 Or intModelID = 2022176 Or intModelID = 2023151 Or intModelID = 2023118 Then
                .AxisY.LabelStyle.Format = IIf(cmdSlow.Checked, "N1", "N0")
            Else
                .AxisY.LabelStyle.Format = "#####"
            End If
        End With
        ModelChart.Legends.Add("Default")

        'Step 5:  define the legend properties - location and color
        With ModelChart.Legends.Item("Default")
            .Docking = DataVisualization.Charting.Docking.Bottom
            .Alignment = System.Drawing.StringAlignment.Center
            .BorderColor = Color.Black
            .BorderWidth = 2
            .BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
            .ShadowOffset = 2
        End With

        'Step 6:  define the chart area properties - plot color
        oXML.ChartColor(ModelChart.ChartAreas(0))

    End Sub

    ''' <summary>
    ''' On each mouse move, unless FreezePoint is set, restores every point to its configured style,
    ''' then highlights the point under the cursor and the same index on the LCL and UCL series. If
    ''' the points panel is open, it also writes that point's values to LOGSeriesLabel. Highlighting
    ''' by index works because all the series are bound to the same table rows. When the cursor is
    ''' not on a data point, the label is cleared and, if the panel is hidden, the click hint is
    ''' shown.
    ''' </summary>
    Private Sub RetrievePoint(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ModelChart.MouseMove
        'retrieve the point value, highlight the point on the graph
        'update the point values.
        Dim result As HitTestResult = ModelChart.HitTest(e.X, e.Y)

        If Not FreezePoint Then
            'reset previously selected points
            For Each chartSeries In ModelChart.Series
                ' The configured series is looked up by the series name and supplies the default
                ' colour, hatch and border width to restore.
                Dim settings As Series = oXML.RetrieveSeries(chartSeries.Name.ToString())
                For Each chartPoint In chartSeries.Points
                    chartPoint.BackSecondaryColor = settings.BackSecondaryColor
                    chartPoint.BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.None
                    chartPoint.BorderWidth = settings.BorderWidth
                Next
            Next

            'Set selected point & series
            If result.ChartElementType = ChartElementType.DataPoint Then
                'add highlighting to the point.
                With ModelChart.Series(0).Points(result.PointIndex)
                    .BackSecondaryColor = Color.Red
                    .BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.Percent25
                    ' The width grows by 2 on top of the value just restored, so moving repeatedly
                    ' over the same point does not keep widening it.
                    .BorderWidth = .BorderWidth + 2
                End With
                'Add an additional point for the LCL and UCL lines if the model has them
                Select Case intModelID
                    Case 2021131, 2021135, 2021149, 2021177, 2022176, 2023151
                        'only one line on these models
                    Case Else
                        ' The single-value models have only series 0, so this branch is the only
                        ' one that touches series 1 and 2.
                        With ModelChart.Series(1).Points(result.PointIndex)
                            .BackSecondaryColor = Color.Red
                            .BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.Percent05
                            .BorderWidth = .BorderWidth + 2
                        End With
                        With ModelChart.Series(2).Points(result.PointIndex)
                            .BackSecondaryColor = Color.Red
                            .BackHatchStyle = DataVisualization.Charting.ChartHatchStyle.Percent05
                            .BorderWidth = .BorderWidth + 2
                        End With
                End Select

                'display the coordinates
                If PointsPanel.Visible Then
                    For Each accesField As DataRow In FormConfig.PMPTable.Rows
                        ' Finds the table row for the highlighted point by comparing colHours with
                        ' the point's X value. The values are equal because the series was bound
                        ' from these same cells, and the loop stops at the first match.
                        If accesField("colHours") = CType(ModelChart.Series(0).Points(result.PointIndex), DataVisualization.Charting.DataPoint).XValue Then

                            Dim Hours, TotalLOG As String
                            Hours = Format(accesField("colHours"), "#0.00")
                            TotalLOG = Format(accesField("colLog"), "#0.00")

                            Select Case intModelID
                                Case 2021131, 2021135, 2021149, 2021177, 2022176, 2023151
                                    Me.LOGSeriesLabel.Text = "For a " & ModelChart.ChartAreas.Item(0).AxisX.Title & " of " & Hours & ", Time = " & TotalLOG & " " & IIf(cmdSlow.Checked, cmdSlow.Text, cmdFast.Text) & "]"
                                Case Else
                                    Dim TheUCL, TheLCL As String
                                    TheUCL = Format(accesField("colUCL"), "#0.00")
                                    TheLCL = Format(accesField("colLCL"), "#0.00")
                                    ' The range is printed with the upper limit first, then the
                                    ' lower.
                                    Me.LOGSeriesLabel.Text = "For a " & ModelChart.ChartAreas.Item(0).AxisX.Title & " of " & Hours & ", Time = " & TotalLOG & " " & IIf(cmdSlow.Checked, cmdSlow.Text, cmdFast.Text) & ", " & " [Range = " & TheUCL & " - " & TheLCL & "]"
                            End Select
                            Exit For
                        End If
                    Next
                End If
            Else
                ' Reached whenever the pointer is not on a data point and the display is not
                ' frozen.
                Me.Cursor = Cursors.Default

                LOGSeriesLabel.Text = String.Empty
                If Not PointsPanel.Visible Then
                    FormMessages.Text = "Click on graphic to display Point Values"
                End If
            End If
        End If
    End Sub
#End Region
#End Region

#Region " (Dockable) Data-Object Controls "
    ''' <summary>
    ''' When the chart or the grid becomes visible, it is docked to fill its container; hiding it
    ''' leaves the dock unchanged. Ignored while LoadingForm is True.
    ''' </summary>
    Private Sub DockDataobject(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModelData.VisibleChanged, ModelChart.VisibleChanged
        If Not LoadingForm Then
            'If the object was changed to visible, then set it to fill the container.
            If sender Is ModelChart Then
                Dim laChart As Chart = CType(sender, Chart)
                If laChart.Visible Then
                    laChart.Dock = DockStyle.Fill
                End If
            ElseIf sender Is ModelData Then
                Dim laGrid As DataGridView = CType(sender, DataGridView)
                If laGrid.Visible Then
                    laGrid.Dock = DockStyle.Fill
                End If
            End If
        End If
    End Sub

#End Region

#Region " (Dockable) Points Panel Controls "

    ''' <summary>
    ''' The first click only reveals the points panel. Later clicks toggle freezing.
    ''' </summary>
    Private Sub FreezePoints(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModelChart.Click
        ' Checks the panel before toggling, so the click that opens the panel leaves FreezePoint
        ' False and point tracking starts live.
        If Not PointsPanel.Visible Then
            'if the point panel is not visible, show it. don't change the status of the freeze point.
            PointsPanel.Visible = True
            FormMessages.Text = "Click on graphic to Freeze Point Values for reporting purposes"
        Else 'otherwise, toggle the value.
            FreezePoint = Not FreezePoint
        End If
    End Sub

    ''' <summary>
    ''' PreviousMessage is saved only when the panel is hidden. With the panel open,
    ''' RemoveInstructions restores whatever was saved earlier.
    ''' </summary>
    Private Sub GraphInstructions(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModelChart.MouseEnter
        If Not PointsPanel.Visible Then
            PreviousMessage = FormMessages.Text
            FormMessages.Text = "Click on graphic to display Point Values"
        Else
            FormMessages.Text = "Click on graphic to Freeze Point Values for reporting purposes"
        End If
    End Sub

    Private Sub RemoveInstructions(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModelChart.MouseLeave
        'restore the previous message
        FormMessages.Text = PreviousMessage
    End Sub

    ''' <summary>
    ''' Closes the points panel, unfreezes, clears the label and restores the saved message. Called
    ''' when an input changes, when a new model is chosen and when the table view is selected.
    ''' </summary>
    Private Sub HideGraphPointsData()
        Me.PointsPanel.Visible = False
        FreezePoint = False
        Me.FormMessages.Text = PreviousMessage
        LOGSeriesLabel.Text = String.Empty
    End Sub
#End Region

#Region " Menu Strip Options "
    Private Sub ModelPrint(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        PMPMain.PrintDocument(sender, e)
    End Sub

    ''' <summary>
    ''' On double-click, shows the publication text in a modal frmNolag dialog of fixed size. The
    ''' Using block disposes the dialog after ShowDialog returns, and any error is ignored.
    ''' </summary>
    Private Sub LoadHyperlink(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Publications.DoubleClick
        'Show the publications in a new dialog
        Try
            Using laAddInfo As New frmNolag
            laAddInfo.Text = Me.Text & " [Publications Available]"
            laAddInfo.AdditionalInformation.Text = Me.Publications.Text
            laAddInfo.FormMessages.Text = FormConfig.MenuOption.FormText & " Publications available"
            laAddInfo.Width = 774
            laAddInfo.Height = 328
            laAddInfo.ShowDialog()
            End Using
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region " Model Selection, Format, Scale and Presentation "
    ''' <summary>
    ''' Switches to the model chosen in the combo. It hides the previous results and asks oXML for
    ''' the new model's ID. Only if oXML.ConfigureForm succeeds does it adopt oXML.FormProfile as
    ''' FormConfig and rebuild the window through FormatForm. It is skipped while LoadingForm is
    ''' True, which covers the SelectedIndexChanged raised when ModelLoad sets DataSource, and
    ''' errors are shown with their stack trace.
    ''' </summary>
    Private Sub ModelSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSelectModel.SelectedIndexChanged
        If Not LoadingForm Then
            'reset the outputs.
            groupModel.Visible = False
            groupScale.Visible = False
            groupFormat.Visible = False
            HideGraphPointsData()
            Try
                Dim newModelID As Integer = oXML.ChangeModel(cboSelectModel.Text, "thermal", "none")
                If oXML.ConfigureForm() Then
                    ' FormatForm sets intModelID again from FormConfig.MenuOption.ID right
                    ' afterward, and that value is the one the calculations use.
                    intModelID = newModelID
                    FormConfig = oXML.FormProfile
                    Call FormatForm()
                End If
            Catch ex As Exception
                ErrorBuilder = New StringBuilder
                ErrorBuilder.AppendLine("An error has occurred while switching Survival model.")
                ErrorBuilder.AppendLine(ex.Message)
                ErrorBuilder.AppendLine()
                ErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
                MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Runs each time groupScale appears or disappears, which happens when results are shown or
    ''' cleared. It mirrors that state onto the display menu items and resets them to Show Graph
    ''' checked.
    ''' </summary>
    Private Sub GraphOptions(ByVal sender As Object, ByVal e As System.EventArgs) Handles groupScale.VisibleChanged
        If Not LoadingForm Then
            Dim tstrip As GroupBox = sender
            'Do not change below to mnuDisplayTable.Visible as the value has not 
            'yet been updated. (Showable as soon as available.)
            mnuDisplayGroup.Visible = tstrip.Visible
            mnuShowTable.Visible = tstrip.Visible
            mnuShowGraph.Visible = tstrip.Visible
            mnuShowGraph.Enabled = tstrip.Visible
            mnuShowTable.Enabled = tstrip.Visible
            mnuShowGraph.Checked = True
            mnuShowTable.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Disables the radio button just chosen and enables the other, then recalculates so the
    ''' output, table, chart and axis all switch to the new unit. The recalculation runs even if no
    ''' result has been shown yet.
    ''' </summary>
    Private Sub SelectTimeScale(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFast.Click, cmdSlow.Click
        'Time scale can be entered in in seconds, minutes or hours
        Select Case CType(sender, RadioButton).Name.ToString.ToLower
            Case "cmdfast"
                ' The lower-cased control name is matched against lower-case literals, so the case
                ' of the designer names does not matter.
                cmdFast.Enabled = False
                cmdSlow.Enabled = True
            Case "cmdslow"
                cmdFast.Enabled = True
                cmdSlow.Enabled = False
        End Select
        'Recalculate the model to set new OutputData.Text Controls
        'using the time line selected time scale.
        CalculateModel(sender, New EventArgs)
    End Sub

    ''' <summary>
    ''' Switches between table and chart for both the radio buttons and the menu items. The sender
    ''' is matched by its lower-cased Name; the chosen view is shown and docked to fill, the other
    ''' is hidden and undocked, and the matching button is disabled. Choosing the table also closes
    ''' the points panel through HideGraphPointsData.
    ''' </summary>
    Private Sub SelectFormat(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdShowTable.Click, cmdShowChart.Click, mnuShowTable.Click, mnuShowGraph.Click
        'Change the display mode from graph to table.
        Dim oformat As Object = Nothing

        'Determine if we have a sender type of radio button or strip menu formats
        If sender.GetType.Equals(GetType(RadioButton)) Then
            oformat = CType(sender, RadioButton)
        ElseIf sender.GetType.Equals(GetType(ToolStripMenuItem)) Then
            oformat = CType(sender, ToolStripMenuItem)
        End If

        'remove the check mark from the tool strip until we check whichever button is clicked
        mnuShowTable.Checked = False
        mnuShowGraph.Checked = False

        ' oformat is typed Object, so Name is resolved at run time for either control type.
        Dim controlname As String = oformat.Name.ToString.ToLower
        If controlname = "cmdshowtable" OrElse controlname = "mnushowtable" Then
            cmdShowChart.Enabled = True
            cmdShowTable.Enabled = False
            mnuShowTable.Checked = True
            HideGraphPointsData()
            ModelData.Visible = True
            ModelChart.Visible = False
            ModelChart.Dock = DockStyle.None
            ModelData.Dock = DockStyle.Fill

        ElseIf controlname = "cmdshowchart" OrElse controlname = "mnushowgraph" Then
            cmdShowTable.Enabled = True
            cmdShowChart.Enabled = False
            mnuShowGraph.Checked = True
            ModelData.Visible = False
            ModelChart.Visible = True
            ModelChart.Dock = DockStyle.Fill
            ModelData.Dock = DockStyle.None
        End If
    End Sub

    ''' <summary>
    ''' Opens the model's publication. A non-numeric ReferenceID is appended to the base URL of the
    ''' publications reference and passed to Process.Start, while a numeric one opens nothing. The
    ''' wait cursor and the status message are restored after the Try, whether or not opening
    ''' failed.
    ''' </summary>
    Private Sub LoadPublications(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPublications.Click, mnuPublications.Click
        'Call up a browser to the active link present in the table.
        PreviousMessage = PMPMain.MessageLabel.Text
        Dim oWait As Object = Me.Cursor

        Me.Cursor = Cursors.WaitCursor
        Try
            PMPMain.MessageLabel.Text = "Loading model publication..."
            If Not IsNumeric(FormConfig.Publications.ReferenceID) Then  'if it is numeric, is an in-house publication
                ' Process.Start hands the combined URL to the system, which opens it with the
                ' default handler for that address.
                Process.Start(oXML.RetrieveReference("mnuReferencesPublicationsList").URLName & FormConfig.Publications.ReferenceID)
            End If
        Catch ex As Exception
            ErrorBuilder = New StringBuilder
            ErrorBuilder.AppendLine("Unable to open the model publication.")
            ErrorBuilder.AppendLine(ex.Message)
            MessageBox.Show(ErrorBuilder.ToString, "PMP 2026")
        End Try
        Me.Cursor = oWait
        PMPMain.MessageLabel.Text = PreviousMessage
    End Sub

    ''' <summary>
    ''' Copies the hovered control's tooltip text into the main window's message label after saving
    ''' the current text. groupFormat and groupScale raise this on MouseHover and have no MouseLeave
    ''' handler in RestoreMessage, so their text stays until another control replaces it.
    ''' </summary>
    Private Sub ShowInformation(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculate.MouseEnter, Publications.MouseEnter, cmdPublications.MouseEnter, cboSelectModel.MouseEnter, groupFormat.MouseHover, cmdShowTable.MouseEnter, cmdShowChart.MouseEnter, groupScale.MouseHover, cmdSlow.MouseEnter, cmdFast.MouseEnter
        'Show via tooltip text, a brief description of the button at the menu strip.
        PreviousMessage = PMPMain.MessageLabel.Text
        Dim thisControl As Control = CType(sender, Control)
        PMPMain.MessageLabel.Text = Me.FormTooltip.GetToolTip(thisControl).ToString
    End Sub

    Private Sub RestoreMessage(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculate.MouseLeave, Publications.MouseLeave, cmdPublications.MouseLeave, cboSelectModel.MouseLeave, cmdShowTable.MouseLeave, cmdShowChart.MouseLeave, cmdSlow.MouseLeave, cmdFast.MouseLeave
        'Restore the menu's legend or message text to previous state.
        PMPMain.MessageLabel.Text = PreviousMessage
    End Sub
    ''' <summary>
    ''' Returns the Top for element item of a vertically stacked control array: 18 for the first
    ''' element with no offset, offset + 5 for the first element with one, and otherwise the
    ''' previous element's Top plus Height. For example, a first input at 18 with height 60 puts the
    ''' second at 78. OutpuControls passes ScaleSelected.Height as the offset, and oArray is
    ''' late-bound, so either array type can be passed in.
    ''' </summary>
    Private Function PositionControl(ByVal oArray As Object, ByVal item As Integer, Optional oCtrl As Integer = 0) As Integer
        If item = 0 And oCtrl = 0 Then
            Return 18
        ElseIf item = 0 And Not oCtrl = 0 Then
            Return oCtrl + 5
        Else
            Return oArray(item - 1).Top + oArray(item - 1).Height
        End If
    End Function

    ''' <summary>
    ''' Passes the clicked link text to Process.Start, which opens it with the system's default
    ''' handler.
    ''' </summary>
    Private Sub OpenPublication(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles Publications.LinkClicked
        'when the link is clicked, start a websession
        System.Diagnostics.Process.Start(e.LinkText)
    End Sub

    ''' <summary>
    ''' Reading this property sets the tooltips of the buttons, chart, grid, combo and labels from
    ''' oXML and then returns True. ShowInformation later copies these tooltips into the message
    ''' label.
    ''' </summary>
    Public ReadOnly Property FormTips() As Boolean
        Get
            Me.FormTooltip.SetToolTip(Me.cmdPublications, oXML.RetrieveTooltip("cmdPublications"))
            Me.FormTooltip.SetToolTip(Me.cmdCalculate, oXML.RetrieveTooltip("cmdCalculate"))
            Me.FormTooltip.SetToolTip(Me.cmdShowTable, oXML.RetrieveTooltip("cmdShowTable"))
            Me.FormTooltip.SetToolTip(Me.cmdShowChart, oXML.RetrieveTooltip("cmdShowChart"))
            Me.FormTooltip.SetToolTip(Me.ModelChart, oXML.RetrieveTooltip("ModelChart"))
            Me.FormTooltip.SetToolTip(Me.ModelData, oXML.RetrieveTooltip("ModelData"))
            Me.FormTooltip.SetToolTip(Me.cmdFast, oXML.RetrieveTooltip("cmdFast"))
            Me.FormTooltip.SetToolTip(Me.cmdSlow, oXML.RetrieveTooltip("cmdSlow"))
            Me.FormTooltip.SetToolTip(Me.cboSelectModel, oXML.RetrieveTooltip("cboSelectModel"))
            Me.FormTooltip.SetToolTip(Me.LOGSeriesLabel, oXML.RetrieveTooltip("LOGSeriesLabel"))
            Me.FormTooltip.SetToolTip(Me.Publications, oXML.RetrieveTooltip("Publications"))

            Return True
        End Get
    End Property
#End Region

#Region " Form Configuration "
    ''' <summary>
    ''' The active model's configuration. ModelSelected replaces it with oXML.FormProfile, and
    ''' FormatForm and the calculation code read everything about the current model through it.
    ''' </summary>
    Public Property FormConfig() As FormEntity
        Get
            Return mFormConfig
        End Get
        Set(ByVal value As FormEntity)
            mFormConfig = value
        End Set
    End Property

#End Region

End Class
