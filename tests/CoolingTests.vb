''' <summary>
''' Cooling models (frmCooling) opened from PMPMain's items. Profiles are read through the form's
''' own Import, the file dialog answered as a user does (file name typed, then Open). Each test
''' reads UI.Main before UI.Run, which waits until the program has started.
''' At a constant temperature the equation models reduce to a closed form that is worked by hand:
''' growth rate mu is constant, Q = ln q0 + mu t, and while the count stays far below its maximum
''' the log10 growth is log10((1 + q0 e^(mu t)) / (1 + q0)).
''' </summary>
Public Class CoolingTests

    Private Shared ReadOnly Csv As String = UI.Folder & "cool.csv"

    Private Shared Function Item(ByVal name As String) As ToolStripItem
        Return GetType(PMP.PMPMain).GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Application.OpenForms.OfType(Of PMP.PMPMain).First)
    End Function

    Private Shared Function Open(ByVal name As String) As PMP.frmCooling
        Item(name).PerformClick()
        Return UI.Main.MdiChildren.OfType(Of PMP.frmCooling).Last
    End Function

    Private Shared Sub Import(ByVal f As PMP.frmCooling, ByVal ParamArray lines() As String)
        IO.File.WriteAllText(Csv, String.Join(vbLf, lines) & vbLf)
        UI.WhenShown(Of Form)(Sub(d)
                                  d.Controls.OfType(Of ComboBox).First(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = Csv
                                  d.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                              End Sub)
        f.cmdImport.PerformClick()
    End Sub

    ''' <summary>Five rows at one temperature, evenly spaced from 0 to span hours.</summary>
    Private Shared Function Steady(ByVal header As String, ByVal temp As Double, ByVal span As Double) As String()
        Return {header}.Concat(Enumerable.Range(0, 5).Select(Function(i) (i * span / 4) & "," & temp)).ToArray
    End Function

    Private Shared Function Calculate(ByVal f As PMP.frmCooling) As String
        f.cmdCalculate.PerformClick()
        Return f.MeanNet.Text
    End Function

    Private Shared Function Last(ByVal f As PMP.frmCooling, ByVal col As String) As String
        Dim rows = f.FormConfig.PMPDataset.Tables("Cooling").Rows
        Return Format(rows(rows.Count - 1)(col), "0.00")
    End Function

    <Fact>
    Public Sub EveryCoolingItemOpensItsModelAndCalculates()
        Dim ids = {"27", "28", "29", "30", "202502", "202503", "2021161", "2021166", "2021171", "2021179", "2022183", "2022184", "2022185", "2024321", "2024322", "2024323"}
        Dim seen As New HashSet(Of String)
        Dim oMain = UI.Main
        UI.Run(Sub()
                   Dim all As New List(Of ToolStripItem)
                   Dim walk As Action(Of ToolStripItemCollection) = Sub(c)
                                                                        For Each i As ToolStripItem In c
                                                                            all.Add(i)
                                                                            If TypeOf i Is ToolStripDropDownItem Then walk(CType(i, ToolStripDropDownItem).DropDownItems)
                                                                        Next
                                                                    End Sub
                   walk(oMain.MainMenuStrip.Items)
                   walk(oMain.ToolStrip.Items)
                   ' Model 28's items are hidden in the designer; it opens through the model list.
                   For Each i In all.Where(Function(x) ids.Contains(CStr(x.Tag)) AndAlso CStr(x.Tag) <> "28")
                       UI.Messages.Clear()
                       Dim f = Open(i.Name)
                       Assert.Equal(CStr(i.Tag), f.FormConfig.MenuOption.ID)
                       Assert.Equal(ids.Length, f.cboSelectModel.Items.Count)
                       If seen.Add(CStr(i.Tag)) Then
                           If i.Tag = "29" Then
                               f.cboSelectModel.SelectedIndex = f.cboSelectModel.FindStringExact("C. perfringens in Beef Broth")
                               Assert.Equal("28", f.FormConfig.MenuOption.ID)
                               seen.Add("28")
                           End If
                           ' The default profile cools from 54.4 to 5 C in 12 hours.
                           Dim net = CDbl(Calculate(f))
                           Assert.InRange(net, 0.005, 4)
                           Assert.True(f.panelNetGrowth.Visible AndAlso f.ModelChart.Visible)
                           Assert.Equal(9, f.FormConfig.PMPDataset.Tables("Cooling").Rows.Count)
                           Assert.Equal(12.0, CDbl(f.FormConfig.PMPDataset.Tables("Cooling").Rows(8)("colTime")), 6)
                       End If
                       Assert.Empty(UI.Messages)
                       f.Close()
                   Next
               End Sub)
        Assert.Equal(ids.OrderBy(Function(s) s), seen.OrderBy(Function(s) s))
    End Sub

    ' 29 (intModT 1, A 0.035, B 0.3, Tmin 12, Tmax 52, d 0.3, rho 1) at 30 C: mu = ln10 (A 18)^2
    ' (1 - e^(-6.6)) = 0.9127, c = 2^(10^0.3) - 1 = 2.987; on 16 steps of 0.25 h nu = mu t = 3.651,
    ' gamma = nu / c = 1.222, MD = (mu 0.25 / c) r (1 - r^16) / (1 - r) = 0.213 with
    ' r = e^(-(1 + 1/c) mu 0.25); log10(e^-gamma + MD e^nu) = 0.93.
    ' 2021161 at 30 C: mu = 0.002672 24.55^2 (1 - e^(0.1011 (30 - 49.95))) = 1.396, q0 0.008298; 4 h: 0.50.
    ' 2021179 at 40 C: mu = 0.001034 25^2 (1 - e^(0.4147 (40 - 45.48))) = 0.5797, q0 1/(e^4.74 - 1); 8 h: 0.28.
    ' 2022183 at 30 C, salt 1, phosphate 0.1: mu = -2.3791 + 5.091 + 0.4919 - 0.009 - 0.687 - 0.99
    ' - 0.1112 = 1.4066, q0 = 1/(e^2.8 - 1); 4 h: 1.25.
    ' 2024321 at 30 C: mu = ln10 (0.05042 19.853)^2 (1 - e^(0.2381 (30 - 52.978))) = 2.2975, q0 0.00699; 4 h: 1.84.
    ' 202502 at 30 C: k = 0.00243 16.5^2 (1 - e^(0.41 (30 - 50.6))) = 0.6614; dormant D = D0 e^(-0.01 k t),
    ' active A = (0.01 / 1.01) D0 (e^(k t) - e^(-0.01 k t)); 12 h from D0 10: log10(A + D) - 1 = 1.46.
    ' At 30.4 C k = 0.00243 16.9^2 (1 - e^(0.41 (30.4 - 50.6))) = 0.6939, and 12 h give 1.62.
    ' 202503 at 30 C, salt 1, nitrate 50, no inactivation: mu0 = 5.8949, Tmin = 9.4824, T0 = 47.411,
    ' Tmax 50.543, mu = 2.0058, Q0 = ln 0.005628; 4 h: 1.26.
    <Theory>
    <InlineData("mnuCoolingClostridiumPerfringensBeef", 30, 4, "0.93")>
    <InlineData("mnuBacillusCereusCookedBeans", 30, 4, "0.50")>
    <InlineData("mnuClostridiumBotulinumCuredGroundBeef", 40, 8, "0.28")>
    <InlineData("mnuCoolingClostridiumPerfringensCookedPork", 30, 4, "1.25")>
    <InlineData("tsCClostridiumPerfringensUncuredBeef", 30, 4, "1.84")>
    <InlineData("mnuClostridiumPerfringensCookedCuredPork", 30, 12, "1.46")>
    <InlineData("mnuClostridiumPerfringensCookedCuredPork", 30.4, 12, "1.62")>
    <InlineData("mnuCoolingClostridiumPerfringensBeefCooked", 30, 4, "1.26")>
    Public Sub GrowthAtAConstantTemperatureFollowsTheModelEquation(ByVal name As String, ByVal temp As Double, ByVal span As Double, ByVal growth As String)
        Dim oMain = UI.Main
        UI.Run(Sub()
                   UI.Messages.Clear()
                   Dim f = Open(name)
                   Import(f, Steady("Time,Temp C", temp, span))
                   Dim no = f.Controls.Find("rdoInactivationNo", True)
                   If no.Any Then CType(no(0), RadioButton).Checked = True
                   Assert.Equal(growth, Calculate(f))
                   Assert.Empty(UI.Messages)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ModelInputsAndLimitsFollowTheirEquations()
        Dim oMain = UI.Main
        UI.Run(Sub()
                   ' 2024321: the limits are growth -/+ 2.32635 e^(-9.3798 + 0.8924 g - 8.5937 g^0.5
                   ' + 15.1906 g^0.25) with g = 1.839: 1.84 -/+ 0.42.
                   Dim f = Open("mnuCoolingClostridiumPerfringensBeefUc")
                   Import(f, Steady("Time,Temp C", 30, 4))
                   Calculate(f)
                   Assert.Equal("1.42 2.26", f.LCLNet.Text & " " & f.UCLNet.Text)
                   f.Close()
                   ' 2022183 with no salt or phosphate: mu = -2.3791 + 5.091 - 0.99 = 1.7219, 4 h
                   ' from 2 log: 3.78; the band runs the same with mu -/+ 1.96 * 0.2754: 2.89, 4.71.
                   f = Open("mnuCoolingClostridiumPerfringensCookedPork")
                   Import(f, Steady("Time,Temp C", 30, 4))
                   CType(f.Controls.Find("Salt", True)(0), PMP.DataInput).Val = "0"
                   CType(f.Controls.Find("Phosphate", True)(0), PMP.DataInput).Val = "0"
                   Assert.Equal("1.78", Calculate(f))
                   Assert.Equal("3.78 2.89 4.71", Last(f, "colLog") & " " & Last(f, "colLCL") & " " & Last(f, "colUCL"))
                   f.Close()
                   ' 202502 from a dormant level of 3: the counts scale with it, so the net growth
                   ' stays 1.46 and the last count is 4.46.
                   f = Open("mnuClostridiumPerfringensCookedCuredPork")
                   Import(f, Steady("Time,Temp C", 30, 12))
                   CType(f.Controls.Find("InitialDormantLevel", True)(0), PMP.DataInput).Val = "3"
                   Assert.Equal("1.46", Calculate(f))
                   Assert.Equal("4.46", Last(f, "colLog"))
                   f.Close()
                   ' 202503 with inactivation (the default) takes off b theta(30) t^(b - 1) per hour at
                   ' each step's end time t, b = 1/(1 + e^1.0716) = 0.2551, theta(30) = e^(1.3812 +
                   ' e^-2.7652 (30 - 54.4) - 0.3058) = 0.6307: over 8000 steps of 0.0005 h that sums
                   ' to 0.820 ln = 0.356 log, so 1.26 becomes 0.90.
                   f = Open("mnuCoolingClostridiumPerfringensBeefCooked")
                   Import(f, Steady("Time,Temp C", 30, 4))
                   Assert.Equal("0.90", Calculate(f))
                   ' Above Tmax = 50.543 there is no growth but the inactivation still runs: at
                   ' 54.4 C theta = e^(1.3812 - 0.3058) = 2.9312, and 2000 steps of 0.0005 h sum
                   ' b theta t^(b - 1) to 2.570 ln = 1.12 log.
                   Import(f, Steady("Time,Temp C", 54.4, 1))
                   Assert.Equal("-1.12", Calculate(f))
                   f.Close()
               End Sub)
    End Sub

    <Theory>
    <InlineData("mnuCoolingProteolyticClostridiumBotulinum")>
    <InlineData("mnuCoolingClostridiumPerfringensBeef")>
    Public Sub CoefficientModelsGrowMoreWhenCoolingIsSlower(ByVal name As String)
        Dim oMain = UI.Main
        UI.Run(Sub()
                   Dim f = Open(name)
                   Dim fast = CDbl(Calculate(f))
                   Assert.InRange(fast, CDbl(f.LCLNet.Text), CDbl(f.UCLNet.Text))
                   ' The default profile with every time doubled.
                   Import(f, "Time,Temp C", "0,54.4", "2,43", "4,34", "6,27", "8,21.1", "12,14", "16,10", "20,7.2", "24,5")
                   Dim slow = CDbl(Calculate(f))
                   Assert.InRange(slow, fast + 0.5, 6)
                   Assert.InRange(slow, CDbl(f.LCLNet.Text), CDbl(f.UCLNet.Text))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ImportReadsCelsiusAndFahrenheitFilesAndRefusesBadOnes()
        Dim oMain = UI.Main
        UI.Run(Sub()
                   UI.Messages.Clear()
                   Dim f = Open("tsCBacillusCereusBeans")
                   Calculate(f)
                   Import(f, Steady("Time,Temp C", 30, 4))
                   Assert.False(f.panelNetGrowth.Visible)
                   Assert.True(f.cmdCalculate.Enabled)
                   Dim g = f.CoolingData
                   Assert.Equal(5, g.Rows.Count)
                   Assert.Equal("30 86", g.Rows(4).Cells("celsius").Value & " " & g.Rows(4).Cells("fahrenheit").Value)
                   Assert.Equal(IO.Path.GetDirectoryName(Csv) & "\", PMP.oXML.Configuration.Element("ImportTemp").Value)
                   Assert.Equal("cool.csv", PMP.oXML.Configuration.Element("Filename").Value)
                   Assert.Contains("<Filename>cool.csv</Filename>", IO.File.ReadAllText(PMP.oXML.XMLFile))
                   Assert.Equal("0.50", Calculate(f))
                   ' The same profile in Fahrenheit gives the same growth.
                   Import(f, Steady("Time,Temp F", 86, 4))
                   Assert.Equal(30.0, CDbl(g.Rows(4).Cells("celsius").Value), 6)
                   Assert.Equal("0.50", Calculate(f))
                   ' A line without two fields ends the file; the rows before it are kept, and
                   ' Calculate asks for five ordered points.
                   Import(f, "Time,Temp C", "0,50", "1,40", "2,30", "3,20", "end", "4,10")
                   Assert.Equal(4, g.Rows.Count)
                   Calculate(f)
                   Assert.StartsWith("Five or more sequential data points are required", UI.Messages.Single)
                   ' A value that is not a number is reported and leaves the grid as it was.
                   UI.Messages.Clear()
                   Import(f, "Time,Temp C", "0,50", "1,warm")
                   Assert.StartsWith("An error has occurred while processing information in the file selected.", UI.Messages.Single)
                   Assert.Equal(4, g.Rows.Count)
                   UI.Messages.Clear()
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>Types the text into a grid cell and leaves it; False when the grid refuses it.</summary>
    Private Shared Function Edit(ByVal f As PMP.frmCooling, ByVal row As Integer, ByVal col As String, ByVal text As String) As Boolean
        Dim g = f.CoolingData
        If g.IsCurrentCellInEditMode Then g.CancelEdit() : g.EndEdit()
        g.CurrentCell = g.Rows(row).Cells(col)
        g.BeginEdit(True)
        g.EditingControl.Text = text
        Return g.EndEdit()
    End Function

    <Fact>
    Public Sub GridEditsAreValidatedAndKeepBothScalesInStep()
        Dim oMain = UI.Main
        UI.Run(Sub()
                   Dim f = Open("mnuCoolingCookedRice")
                   Dim g = f.CoolingData
                   ' Times must not fall below the row above or rise above the row below; the first
                   ' and last rows have one neighbour.
                   For Each bad In {Tuple.Create(3, "7"), Tuple.Create(0, "2"), Tuple.Create(8, "9")}
                       Assert.False(Edit(f, bad.Item1, "temptime", bad.Item2))
                       Assert.StartsWith("Invalid Time value!", g.Rows(bad.Item1).ErrorText)
                       Assert.False(f.cmdCalculate.Enabled)
                   Next
                   ' A time in order is taken and Calculate comes back.
                   Assert.True(Edit(f, 8, "temptime", "13"))
                   Assert.Equal("", g.Rows(8).ErrorText)
                   Assert.True(f.cmdCalculate.Enabled)
                   Assert.Equal(13.0, CDbl(g.Rows(8).Cells("temptime").Value))
                   ' Either scale rewrites the other: 25 C is 77 F and 50 F is 10 C.
                   Assert.True(Edit(f, 2, "celsius", "25"))
                   Assert.Equal("25 77", g.Rows(2).Cells("celsius").Value & " " & g.Rows(2).Cells("fahrenheit").Value)
                   Assert.True(Edit(f, 5, "fahrenheit", "50"))
                   Assert.Equal("10 50", g.Rows(5).Cells("celsius").Value & " " & g.Rows(5).Cells("fahrenheit").Value)
                   Assert.True(f.cmdCalculate.Enabled)
                   ' The edit box takes digits and one decimal point that is not first.
                   g.CurrentCell = g.Rows(1).Cells("celsius")
                   g.BeginEdit(True)
                   Dim box = CType(g.EditingControl, TextBox)
                   Dim press = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   Dim Typed = Function(text As String, c As Char)
                                   box.Text = text
                                   Dim e As New KeyPressEventArgs(c)
                                   press.Invoke(box, {e})
                                   Return Not e.Handled
                               End Function
                   Assert.Equal({True, True, False, False, False, False},
                                {Typed("", "4"c), Typed("4", "."c), Typed("", "."c), Typed("4.5", "."c), Typed("4", "-"c), Typed("4", "a"c)})
                   g.CancelEdit()
                   f.Close()
               End Sub)
    End Sub

End Class
