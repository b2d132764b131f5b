' Holds the setup and working data for one form. FormEntity carries the form's title, menu item
' and publications. It also holds descriptions of the form's input, output and level controls
' (CustomControls), scalar model values, matrix and vector arrays, and a DataSet of result tables.
' RedimentionArrays sizes the arrays from size properties that must be set first, and each
' Add...Table method replaces a named table in that DataSet and makes it the current PMPTable.
' LevelsArray and OutpArray are CollectionBase lists that create DataLevels and DataOutput user
' controls on demand; LevelsArray forwards each control's val_changed event through its own
' lvlval_changed event. CoolTemp pairs a time with a Celsius and a Fahrenheit reading.
Imports System.Data
Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' Typed collection of DataLevels user controls. The form adds controls through AddNewInpCtl and
''' can listen to the single lvlval_changed event instead of subscribing to each control's own
''' event.
''' </summary>
Public Class LevelsArray
    Inherits CollectionBase
    Private ReadOnly HostForm As Form
    Public Sub New(ByVal host As Form)
        HostForm = host
    End Sub
    Public Function AddNewInpCtl() As DataLevels
        'This Collection will hold UserControls. AddNewInpCtl method adds a new UserControl
        ' to the list and returns reference to it to the calling code. 
        Dim newUCTR As New DataLevels()
        ' Header and detail labels get their back colors from packed ARGB integers in oXML's
        ' OutputHeader and OutputDetails, so every level control created here shares the same two
        ' colors.
        newUCTR.lblTitle.BackColor = Color.FromArgb(oXML.OutputHeader)
        newUCTR.lblSub1.BackColor = Color.FromArgb(oXML.OutputDetails)
        newUCTR.lblConv.BackColor = Color.FromArgb(oXML.OutputDetails)
        newUCTR.lblSubT.BackColor = Color.FromArgb(oXML.OutputDetails)
        ' The control is stored before its event is wired. Its position in the list is Count - 1
        ' at this moment, which makes it the first control Remove will take out.
        List.Add(newUCTR)

        ' This collection expects the UserControl Val_changed event and the Form s
        ' lvlvalHandler event handler to monitor changes in the value For each dynamically 
        ' Created control ' in the collection.
        AddHandler newUCTR.val_changed, New DataLevels.val_changedEventHandler(AddressOf lvlvalHandler)


        Return newUCTR
    End Function
    '    The Item Property
    '        Returns the UserControl with a given index. Only one Item property Is allowed in a CollectionBase 

    Default Public ReadOnly Property item(ByVal Index As Integer) As DataLevels
        Get
            ' The stored object is cast back to DataLevels. An index outside 0 to Count - 1 makes
            ' the underlying list throw ArgumentOutOfRangeException.
            Return CType(List(Index), DataLevels)
        End Get
    End Property
    ' The Remove method removes the Latest added control from the collection. Base.List.RemoveAt will 
    ' Invoke an automatic OnRemove event handler 
    Public Sub Remove()

        ' Guards the empty case, so with no controls Remove does nothing instead of calling
        ' RemoveAt(-1). Example: with three controls, RemoveAt(2) drops the newest one.
        If Count > 0 Then
            List.RemoveAt(Count - 1)
        End If
    End Sub

    ''' <summary>
    ''' Relays a control's change unchanged, as index and new value text, to the collection's
    ''' subscribers.
    ''' </summary>
    Public Sub lvlvalHandler(ByVal ndx As Short, ByVal newVal As String)
        RaiseEvent lvlval_changed(ndx, newVal)
    End Sub


    'Events 

    'The event gets the Index value of the Control which raised it and the new value of the control.
    Public Event lvlval_changed(ByVal idx As Short, ByVal val As String)
End Class

''' <summary>
''' Same collection pattern as LevelsArray, holding DataOutput controls and removing the newest
''' first. It wires each control's Click event but exposes no event of its own.
''' </summary>
Public Class OutpArray
    Inherits CollectionBase
    Private ReadOnly HostForm As Form
    Public Sub New(ByVal host As Form)
        HostForm = host
    End Sub
    Public Function AddNewInpCtl() As DataOutput
        'This Collection will hold UserControls. AddNewInpCtl method adds a new UserControl
        ' to the list and returns reference to it to the calling code. 
        Dim newUCTR As New DataOutput()
        ' Unlike LevelsArray, no label colors are set here; the control is added with whatever
        ' appearance DataOutput gives it.
        List.Add(newUCTR)

        ' Each control's Click is attached to ClickHandler on this collection.
        AddHandler newUCTR.Click, New System.EventHandler(AddressOf ClickHandler)

        Return newUCTR
    End Function
    '    The Item Property
    '        Returns the UserControl with a given index. Only one Item property Is allowed in a CollectionBase 

    Default Public ReadOnly Property item(ByVal Index As Integer) As DataOutput
        Get
            ' Cast back to DataOutput; an out-of-range index throws from the underlying list.
            Return CType(List(Index), DataOutput)
        End Get
    End Property
    ' The Remove method removes the Latest added control from the collection. Base.List.RemoveAt will 
    ' Invoke an automatic OnRemove event handler 
    Public Sub Remove()

        ' Does nothing when the collection is empty; otherwise removes the most recently added
        ' control.
        If Count > 0 Then
            List.RemoveAt(Count - 1)
        End If
    End Sub

    Public Sub ClickHandler(ByVal sender As Object, ByVal e As EventArgs)


    End Sub

End Class


''' <summary>
''' Plain record of one temperature point: an index, a time and the temperature in both Celsius and
''' Fahrenheit. Both temperatures are stored as given. Nothing here converts one into the other or
''' keeps them in step, so setting celsius leaves fahrenheit unchanged.
''' </summary>
Public Class CoolTemp
    Private mtempidx As Integer
    Private mtemptime As Double
    Private mcelsius As Double
    Private mfahrenheit As Double

    Public Sub New(ByVal _mtempidx As Integer, ByVal _mtemptime As Double, ByVal _mcelsius As Double, ByVal _mfahrenheit As Double)
        mtempidx = _mtempidx
        mtemptime = _mtemptime
        mcelsius = _mcelsius
        mfahrenheit = _mfahrenheit

    End Sub
    Public Property tempidx As Integer
        Get
            Return mtempidx
        End Get
        Set(ByVal Value As Integer)
            mtempidx = Value
        End Set
    End Property
    Public Property temptime As Double
        Get
            Return mtemptime
        End Get
        Set(ByVal Value As Double)
            mtemptime = Value
        End Set
    End Property
    Public Property celsius As Double
        Get
            Return mcelsius
        End Get
        Set(ByVal Value As Double)
            mcelsius = Value
        End Set
    End Property
    Public Property fahrenheit As Double
        Get
            Return mfahrenheit
        End Get
        Set(ByVal Value As Double)
            mfahrenheit = Value
        End Set
    End Property

End Class

''' <summary>
''' Describes one input, output or level control as text: its type, current value, limits, decimals,
''' titles, conversion, step and control limits. Every field except ControlID is a String that
''' starts empty, so consumers must parse numbers themselves and handle the empty case.
''' </summary>
Public Class CustomControls


    Dim mControlID As Integer = 0
    Dim mTypeControl As String = String.Empty
    Dim mDataValue As String = String.Empty
    Dim mMinValue As String = String.Empty
    Dim mMaxValue As String = String.Empty
    Dim mNoDecimals As String = String.Empty
    Dim mTitle As String = String.Empty
    Dim mSubtitle1 As String = String.Empty
    Dim mSubtitle2 As String = String.Empty
    Dim mConvertion As String = String.Empty
    Dim mIncrement As String = String.Empty
    Dim mLCL As String = String.Empty
    Dim mUCL As String = String.Empty
    Public Property ControlID() As Integer
        Get
            Return mControlID
        End Get
        Set(ByVal Value As Integer)

            mControlID = Value
        End Set
    End Property
    Public Property DataValue() As String
        Get
            Return mDataValue
        End Get
        Set(ByVal Value As String)

            mDataValue = Value
        End Set
    End Property
    Public Property MinValue() As String
        Get
            Return mMinValue
        End Get
        Set(ByVal Value As String)

            mMinValue = Value
        End Set
    End Property
    Public Property MaxValue() As String
        Get
            Return mMaxValue
        End Get
        Set(ByVal Value As String)

            mMaxValue = Value
        End Set
    End Property
    Public Property NoDecimals() As String
        Get
            Return mNoDecimals
        End Get
        Set(ByVal Value As String)

            mNoDecimals = Value
        End Set
    End Property
    Public Property Title() As String
        Get
            Return mTitle
        End Get
        Set(ByVal Value As String)

            mTitle = Value
        End Set
    End Property
    Public Property Subtitle1() As String
        Get
            Return mSubtitle1
        End Get
        Set(ByVal Value As String)

            mSubtitle1 = Value
        End Set
    End Property
    Public Property Subtitle2() As String
        Get
            Return mSubtitle2
        End Get
        Set(ByVal Value As String)

            mSubtitle2 = Value
        End Set
    End Property

    Public Property Convertion() As String
        Get
            ' Numeric text is normalized by a round trip through Double: stored "0.250" reads back
            ' as "0.25" and "1E3" as "1000". Both IsNumeric and CDbl use the current culture.
            ' Non-numeric text, including the empty default, is returned as stored.
            If IsNumeric(mConvertion) Then
                Return CDbl(mConvertion).ToString
            Else
                Return mConvertion
            End If
        End Get
        Set(ByVal Value As String)

            mConvertion = Value
        End Set
    End Property
    Public Property TypeControl() As String
        Get
            Return mTypeControl
        End Get
        Set(ByVal Value As String)

            mTypeControl = Value
        End Set
    End Property
    Public Property Increment() As String
        Get
            Return mIncrement
        End Get
        Set(ByVal Value As String)

            mIncrement = Value
        End Set
    End Property

    Public Property LCL() As String
        Get
            Return mLCL
        End Get
        Set(ByVal Value As String)

            mLCL = Value
        End Set
    End Property

    Public Property UCL() As String
        Get
            Return mUCL
        End Get
        Set(ByVal Value As String)

            mUCL = Value
        End Set
    End Property


End Class

''' <summary>
''' Per-form state object holding metadata (title, base, menu item, publications, atmosphere), three
''' lists of CustomControls with their totals, scalar model values, and arrays sized by
''' RedimentionArrays. Array properties hand out the field's own array reference, so writing an
''' element through a getter changes this object's data.
''' </summary>
Public Class FormEntity

    Dim mFormbase As String = String.Empty
    Dim mFormTitle As String = String.Empty
    Dim mMenuOption As New MenuItem
    Dim mPublications As New Publications
    Dim mTotalInputControls As Integer
    Dim mTotalOutputControls As Integer
    Dim mTotalLevelControls As Integer
    Dim mAtmosphere As String = String.Empty
    Dim mdblLPDLimit As Double = 0.0
    Dim mdblMPD As Double = 0.0
    Dim mflgMPD As Boolean = False
    Dim mintaBMatX As Integer = 0
    Dim mintaBMatY As Integer = 0
    Dim mintaMatXSize As Integer = 0
    Dim mintaMatYSize As Integer = 0
    Dim mintMaxP As Integer = 0
    Dim mintModT As Integer = 0
    Dim mmaxBmatx As Integer
    Dim mintNumParms As Integer = 0
    Dim mintNumPubs As Integer = 0
    Dim mnumP As Integer = 0
    Dim mdblal As Double
    Dim mdblbl As Double
    Dim mdblag As Double
    Dim mdblbg As Double
    Dim mdblTmin As Double
    Dim mdblTMax As Double
    Dim mdblpdcfu As Double
    Dim mdbltp1 As Double
    Dim mdblrho As Double
    ''' <summary>
    ''' Arrays declared with (0) or (0, 0) hold a single element until RedimentionArrays replaces
    ''' them with arrays sized from the size properties.
    ''' </summary>
    Dim mintaSubScr(0, 0) As Double
    Dim mXBmat(0) As Double
    Dim mTMat(0) As Double
    Dim mVectTX(0) As Double
    Dim mVectX(0) As Double
    Dim mPMat(0) As Double
    Dim mKMat(0) As Double
    Dim mBMat(0, 0) As Double
    Dim mCMat(0, 0) As Double
    Dim mdblMMPD(0, 0) As Double
    Dim mdblVMPD(0) As Double
    Dim mdblParmVal(0, 0) As Double
    ''' <summary>
    ''' mintValType, mdblGAM, mdblNU and mdblMD start as Nothing. mintValType is created by
    ''' RedimentionArrays, while the other three exist only after their properties are assigned.
    ''' </summary>
    Dim mintValType() As Short
    Dim mdblGAM() As Double
    Dim mdblNU() As Double
    Dim mdblMD() As Double
    Dim mdblTTS(0, 0) As Double
    ''' <summary>
    ''' mdblNew and mdblOld have a fixed upper bound of 5, which gives six elements each; mDegF and
    ''' mTDegF below have two.
    ''' </summary>
    Dim mdblNew(5) As Double
    Dim mdblOld(5) As Double
    Dim megr As Double
    Dim mgol As Double
    Dim mccc As Double
    Dim mfac As Double
    Dim mdblVar As Double
    Dim mDegF(1) As Double
    Dim mTDegF(1) As Double
    Dim mVectGT(0) As Double
    Dim mVectLPD(0) As Double
    ''' <summary>
    ''' Scratch reference reused by every Add...Table method while building columns; afterwards it
    ''' points at the last column added.
    ''' </summary>
    Dim oCol As DataColumn
    Dim mInputControl As New List(Of CustomControls)
    Dim mOutputControl As New List(Of CustomControls)
    Dim mLevelControl As New List(Of CustomControls)
    Dim mdblTempMax As Double
    ''' <summary>
    ''' dtPMP refers to the table most recently built by an Add...Table method, or to whatever
    ''' PMPTable was last set to. dsPMP holds all built tables by name, so several can exist side by
    ''' side.
    ''' </summary>
    Dim dtPMP As New DataTable
    Dim dsPMP As New DataSet
    Dim mAGdat As GraphicType
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Builds the growth results table. Any existing "PMP" table is removed first, so calling this
    ''' twice leaves one empty table with four Double columns captioned Time, Log, LCL and UCL.
    ''' </summary>
    Public Sub AddGrowthTable()

        ' Removing first keeps Tables.Add from throwing DuplicateNameException when a table of
        ' that name already exists.
        DeleteTable("PMP")
        ' The new table becomes the current PMPTable. Code that fills rows must use the column
        ' names; the captions are only display text.
        dtPMP = dsPMP.Tables.Add("PMP")
        oCol = New DataColumn("colHours", System.Type.GetType("System.Double"))
        oCol.Caption = "Time"
        dtPMP.Columns.Add(oCol)
        oCol = New DataColumn("colLog", System.Type.GetType("System.Double"))
        oCol.Caption = "Log"
        dtPMP.Columns.Add(oCol)
        oCol = New DataColumn("colLCL", System.Type.GetType("System.Double"))
        oCol.Caption = "LCL"
        dtPMP.Columns.Add(oCol)
        oCol = New DataColumn("colUCL", System.Type.GetType("System.Double"))
        oCol.Caption = "UCL"
        dtPMP.Columns.Add(oCol)
    End Sub

    ''' <summary>
    ''' Same pattern for cooling results: replaces "Cooling" with six Double columns (time,
    ''' temperature in both scales, log count and the two limits) and makes it the current PMPTable.
    ''' </summary>
    Public Sub AddCoolingTable()

        DeleteTable("Cooling")
        dtPMP = dsPMP.Tables.Add("Cooling")
        oCol = New DataColumn("colTime", System.Type.GetType("System.Double"))
        oCol.Caption = "Time (Hrs)"
        dtPMP.Columns.Add(oCol)
        oCol = New DataColumn("colTempC", System.Type.GetType("System.Double"))
        oCol.Caption = "Temp°C"
        dtPMP.Columns.Add(oCol)
        oCol = New DataColumn("colTempF", System.Type.GetType("System.Double"))
        oCol.Caption = "Temp°F"
        dtPMP.Columns.Add(oCol)
        oCol = New DataColumn("colLog", System.Type.GetType("System.Double"))
        oCol.Caption = "Log (CFU/ml)"
        dtPMP.Columns.Add(oCol)
        oCol = New DataColumn("colLCL", System.Type.GetType("System.Double"))
        oCol.Caption = "LCL"
        dtPMP.Columns.Add(oCol)
        oCol = New DataColumn("colUCL", System.Type.GetType("System.Double"))
        oCol.Caption = "UCL"
        dtPMP.Columns.Add(oCol)
    End Sub

    ''' <summary>
    ''' Replaces "Temperature" with a three-column table of time and temperature and makes it
    ''' current; other tables in dsPMP are left as they are.
    ''' </summary>
    Public Sub AddTemperatureTable()
        DeleteTable("Temperature")
        dtPMP = dsPMP.Tables.Add("Temperature")
        oCol = New DataColumn("colTime", System.Type.GetType("System.Double"))
        oCol.Caption = "Time (Hrs)"
        dtPMP.Columns.Add(oCol)
        oCol = New DataColumn("colTempC", System.Type.GetType("System.Double"))
        oCol.Caption = "Temp°C"
        dtPMP.Columns.Add(oCol)
        oCol = New DataColumn("colTempF", System.Type.GetType("System.Double"))
        oCol.Caption = "Temp°F"
        dtPMP.Columns.Add(oCol)
    End Sub

    ''' <summary>
    ''' Removes a named table from dsPMP if present. The result is set to -1 at entry and not
    ''' changed afterwards, so every call returns -1. Any exception raised by the removal is caught
    ''' and not passed on.
    ''' </summary>
    Public Function DeleteTable(ByVal TableName As String) As Integer
        DeleteTable = -1
        Try
            If TableExists(TableName) Then
                dsPMP.Tables.Remove(TableName)
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Reports whether dsPMP holds a table with this name; any exception during the check yields
    ''' False.
    ''' </summary>
    Private Function TableExists(ByVal name As String) As Boolean
        Try
            If dsPMP.Tables.Contains(name) Then
                Dim dbName As String = dsPMP.Tables(name).TableName()
                Return True
            End If
            Return False
        Catch
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Resizes the working arrays for the model whose id is given. The size properties
    ''' (intaMatXSize, intaMatYSize, numP, intMaxP, intaBMatX, intaBMatY) must be set before the
    ''' call. ReDim without Preserve creates new zero-filled arrays, so earlier contents are lost,
    ''' and arrays fetched earlier through properties still refer to the old ones.
    ''' </summary>
    Public Sub RedimentionArrays(ByVal id As String)

        ' These three arrays are resized for every id. VB bounds are upper bounds, so numP = 2 and
        ' intMaxP = 4 make mdblParmVal 3 by 5.
        ReDim mintaSubScr(mintaMatYSize, mintaMatXSize)
        ReDim mdblParmVal(mnumP, mintMaxP)
        ReDim mintValType(mnumP)
        ' CInt raises InvalidCastException if id is not numeric text. Ids that match no Case leave
        ' the other arrays as they were. Underscores in the literals are digit separators, so
        ' 2021_13_3 matches id "2021133".
        Select Case CInt(id)
            Case 0 To 19, 2021_13_3, 2025_01, 2026_38, 2026_39, 2026_40
                ' In this group mBMat, mCMat and mdblMMPD are square on intaBMatY and the vectors
                ' are sized on intaBMatX; for example, intaBMatY = 2 gives 3 by 3 matrices.
                ReDim mVectGT(mintaBMatX)
                ReDim mBMat(mintaBMatY, mintaBMatY)
                ReDim mCMat(mintaBMatY, mintaBMatY)
                ReDim mdblMMPD(mintaBMatY, mintaBMatY)
                ReDim mdblVMPD(mintaBMatX)

            Case 20 To 22, 2021_10, 2021_11, 2021_13_1, 2021_13_5, 2021_14_9, 2021_17_7, 2022_17_6, 2022_12_9, 2023_11_8, 2023_15_1
                ' Square mBMat plus vectors: mXBmat, mVectTX and mVectX get intaBMatY + 1 elements
                ' and mTMat gets intaBMatX + 1, while mCMat and mdblMMPD keep their current size.
                ReDim mBMat(mintaBMatY, mintaBMatY)
                ReDim mXBmat(mintaBMatY)
                ReDim mTMat(mintaBMatX)
                ReDim mVectTX(mintaBMatY)
                ReDim mVectX(mintaBMatY)

            Case 23 To 26
                ReDim mBMat(mintaBMatY, mintaBMatY)
                ReDim mXBmat(mintaBMatY)
                ReDim mTMat(mintaBMatX)
                ' Here mVectTX is sized from numP instead of intaBMatY: numP = 3 gives upper bound
                ' 4, which is five elements.
                ReDim mVectTX(numP + 1)
                ReDim mVectX(mintaBMatY)

            Case 31 To 36
                ' Only this group makes mBMat rectangular, intaBMatY + 1 rows by intaBMatX + 1
                ' columns; for example, Y = 2 and X = 4 give 3 by 5.
                ReDim mBMat(mintaBMatY, mintaBMatX)
                ReDim mVectGT(mintaBMatX)
                ReDim mXBmat(mintaBMatY)
                ReDim mTMat(mintaBMatX)
                ReDim mVectTX(mintaBMatY)
                ReDim mVectX(mintaBMatY)

            Case 37 To 38
                ReDim mBMat(mintaBMatY, mintaBMatY)
                ReDim mXBmat(mintaBMatY)
                ReDim mTMat(mintaBMatX)
                ' Only this group creates mPMat and mKMat, each with intaBMatY + 1 elements; other
                ' ids leave them at their current size.
                ReDim mPMat(mintaBMatY)
                ReDim mKMat(mintaBMatY)
                ReDim mVectTX(mintaBMatY)
                ReDim mVectX(mintaBMatY)
        End Select


    End Sub

    Public Function Round(ByVal X As Double, ByVal Y As Integer) As Double
        Return X * 10 ^ Y / (10 ^ Y)
    End Function
    ''' <summary>
    ''' Math.Round to totalDec digits uses banker's rounding by default, so X = 2.5 with totalDec =
    ''' 0 gives 2. The Double result is implicitly converted to String on return.
    ''' </summary>
    Public Function Round(ByVal X As Double, ByVal Y As Integer, ByVal totalDec As Integer) As String
        Return Math.Round(X * 10 ^ Y / (10 ^ Y), totalDec)
    End Function
    ''' <summary>
    ''' Assigning a table here does not add it to PMPDataset.
    ''' </summary>
    Public Property PMPTable() As DataTable
        Get
            Return dtPMP
        End Get
        Set(ByVal value As DataTable)
            dtPMP = value
        End Set
    End Property
    ''' <summary>
    ''' Replacing the DataSet leaves dtPMP pointing at a table of the old set until the next
    ''' Add...Table call.
    ''' </summary>
    Public Property PMPDataset() As DataSet
        Get
            Return dsPMP
        End Get
        Set(ByVal value As DataSet)
            dsPMP = value
        End Set
    End Property
    Public Property FormTitle() As String
        Get
            Return mFormTitle
        End Get
        Set(ByVal Value As String)

            mFormTitle = Value
        End Set
    End Property
    Public Property Formbase() As String
        Get
            Return mFormbase
        End Get
        Set(ByVal Value As String)

            mFormbase = Value
        End Set
    End Property
    Public Property MenuOption() As MenuItem
        Get
            Return mMenuOption
        End Get
        Set(ByVal Value As MenuItem)

            mMenuOption = Value
        End Set
    End Property

    Public Property Publications() As Publications
        Get
            Return mPublications
        End Get
        Set(ByVal Value As Publications)

            mPublications = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored as given but read back in lower case, so a value set as "ABC" returns "abc". Reading
    ''' throws NullReferenceException if the value was set to Nothing.
    ''' </summary>
    Public Property Atmosphere() As String
        Get
            Return mAtmosphere.ToLower
        End Get
        Set(ByVal value As String)
            mAtmosphere = value
        End Set
    End Property
    ''' <summary>
    ''' The control lists are handed out by reference, so adding to a returned list changes this
    ''' form's list. TotalInputControls and the other totals are separate values that nothing here
    ''' keeps in step with these lists.
    ''' </summary>
    Public Property InputControl() As List(Of CustomControls)
        Get
            Return mInputControl
        End Get
        Set(ByVal value As List(Of CustomControls))
            mInputControl = value
        End Set
    End Property
    Public Property OutputControl() As List(Of CustomControls)
        Get
            Return mOutputControl
        End Get
        Set(ByVal value As List(Of CustomControls))
            mOutputControl = value
        End Set
    End Property
    Public Property LevelControl() As List(Of CustomControls)
        Get
            Return mLevelControl
        End Get
        Set(ByVal value As List(Of CustomControls))
            mLevelControl = value
        End Set
    End Property
    Public Property dblLPDLimit() As Double
        Get
            Return mdblLPDLimit
        End Get
        Set(ByVal Value As Double)

            mdblLPDLimit = Value
        End Set
    End Property

    Public Property dblMPD() As Double
        Get
            Return mdblMPD
        End Get
        Set(ByVal Value As Double)

            mdblMPD = Value
        End Set
    End Property
    Public Property FlagMPD() As Boolean
        Get
            Return mflgMPD
        End Get
        Set(ByVal Value As Boolean)

            ' The Boolean is compared with 0 by numeric conversion, where False is 0 and True is
            ' -1, so the stored flag equals Value.
            mflgMPD = IIf(Value = 0, False, True)
        End Set
    End Property

    ''' <summary>
    ''' intaBMatX and intaBMatY are the upper bounds RedimentionArrays uses for the matrix and
    ''' vector arrays; changing them has no effect until that method runs again.
    ''' </summary>
    Public Property intaBMatX() As Integer
        Get
            Return mintaBMatX
        End Get
        Set(ByVal Value As Integer)
            mintaBMatX = Value
        End Set
    End Property
    Public Property intaBMatY() As Integer
        Get
            Return mintaBMatY
        End Get
        Set(ByVal Value As Integer)
            mintaBMatY = Value
        End Set
    End Property
    ''' <summary>
    ''' intaMatXSize and intaMatYSize bound intaSubScr in RedimentionArrays, Y as the first
    ''' dimension and X as the second.
    ''' </summary>
    Public Property intaMatXSize() As Integer
        Get
            Return mintaMatXSize
        End Get
        Set(ByVal Value As Integer)
            mintaMatXSize = Value
        End Set
    End Property
    Public Property intaMatYSize() As Integer
        Get
            Return mintaMatYSize
        End Get
        Set(ByVal Value As Integer)
            mintaMatYSize = Value
        End Set
    End Property
    ''' <summary>
    ''' Together with numP, this bounds dblParmVal as (numP, intMaxP) when RedimentionArrays runs.
    ''' </summary>
    Public Property intMaxP() As Integer
        Get
            Return mintMaxP
        End Get
        Set(ByVal Value As Integer)
            mintMaxP = Value
        End Set
    End Property
    Public Property intModT() As Integer
        Get
            Return mintModT
        End Get
        Set(ByVal Value As Integer)
            mintModT = Value
        End Set
    End Property
    Public Property intNumParms() As Integer
        Get
            Return mintNumParms
        End Get
        Set(ByVal Value As Integer)


            mintNumParms = Value
        End Set
    End Property
    Public Property intNumPubs() As Integer
        Get
            Return mintNumPubs
        End Get
        Set(ByVal Value As Integer)
            mintNumPubs = Value
        End Set
    End Property
    ''' <summary>
    ''' numP also bounds intValType and, for ids 23 to 26, dblVectTX as numP + 1.
    ''' </summary>
    Public Property numP() As Integer
        Get
            Return mnumP
        End Get
        Set(ByVal Value As Integer)

            mnumP = Value
        End Set
    End Property
    ''' <summary>
    ''' Two-element array by default. The setter stores the caller's array itself, so later changes
    ''' the caller makes to that array show here.
    ''' </summary>
    Public Property dblDegF() As Double()
        Get
            Return mDegF
        End Get
        Set(ByVal Value As Double())

            mDegF = Value
        End Set
    End Property
    Public Property dblTDegF() As Double()
        Get
            Return mTDegF
        End Get
        Set(ByVal Value As Double())

            mTDegF = Value
        End Set
    End Property
    ' Parm
    Public Property dblParmVal() As Double(,)
        Get
            ' Rows follow numP and columns follow intMaxP after RedimentionArrays.
            Return mdblParmVal
        End Get
        Set(ByVal Value As Double(,))

            mdblParmVal = Value
        End Set
    End Property
    ''' <summary>
    ''' Rows follow intaMatYSize and columns follow intaMatXSize after RedimentionArrays.
    ''' </summary>
    Public Property intaSubScr() As Double(,)
        Get
            Return mintaSubScr
        End Get
        Set(ByVal Value As Double(,))

            mintaSubScr = Value
        End Set
    End Property
    ''' <summary>
    ''' Nothing until RedimentionArrays runs or an array is assigned; after RedimentionArrays it has
    ''' numP + 1 entries.
    ''' </summary>
    Public Property intValType() As Short()
        Get
            Return mintValType
        End Get
        Set(ByVal Value As Short())

            mintValType = Value
        End Set
    End Property

    Public Property dblal() As Double
        Get
            Return mdblal
        End Get
        Set(ByVal Value As Double)

            mdblal = Value
        End Set
    End Property

    Public Property dblbl() As Double
        Get
            Return mdblbl
        End Get
        Set(ByVal Value As Double)

            mdblbl = Value
        End Set
    End Property

    Public Property dblag() As Double
        Get
            Return mdblag
        End Get
        Set(ByVal Value As Double)

            mdblag = Value
        End Set
    End Property

    Public Property dblbg() As Double
        Get
            Return mdblbg
        End Get
        Set(ByVal Value As Double)

            mdblbg = Value
        End Set
    End Property

    Public Property dblTmin() As Double
        Get
            Return mdblTmin
        End Get
        Set(ByVal Value As Double)

            mdblTmin = Value
        End Set
    End Property

    Public Property dblTMax() As Double
        Get
            Return mdblTMax
        End Get
        Set(ByVal Value As Double)

            mdblTMax = Value
        End Set
    End Property

    Public Property dblpdcfu() As Double
        Get
            Return mdblpdcfu
        End Get
        Set(ByVal Value As Double)

            mdblpdcfu = Value
        End Set
    End Property
    Public Property dbltp1() As Double
        Get
            Return mdbltp1
        End Get
        Set(ByVal Value As Double)

            mdbltp1 = Value
        End Set
    End Property

    Public Property dblrho() As Double
        Get
            Return mdblrho
        End Get
        Set(ByVal Value As Double)

            mdblrho = Value
        End Set
    End Property
    ''' <summary>
    ''' Resized only by the first id group of RedimentionArrays; for other ids it keeps whatever
    ''' size it had.
    ''' </summary>
    Public Property dblCMat() As Double(,)
        Get
            Return mCMat
        End Get
        Set(ByVal Value As Double(,))

            mCMat = Value
        End Set
    End Property
    ''' <summary>
    ''' Square for most ids, rectangular (intaBMatY + 1 by intaBMatX + 1) for ids 31 to 36.
    ''' </summary>
    Public Property dblBMat() As Double(,)
        Get
            Return mBMat
        End Get
        Set(ByVal Value As Double(,))

            mBMat = Value
        End Set
    End Property

    Public Property dblMMPD() As Double(,)
        Get
            Return mdblMMPD
        End Get
        Set(ByVal Value As Double(,))

            mdblMMPD = Value
        End Set
    End Property

    Public Property dblVMPD() As Double()
        Get
            Return mdblVMPD
        End Get
        Set(ByVal Value As Double())

            mdblVMPD = Value
        End Set
    End Property

    Public Property dblVectGT() As Double()
        Get
            Return mVectGT
        End Get
        Set(ByVal Value As Double())

            mVectGT = Value
        End Set
    End Property
    ''' <summary>
    ''' Never resized in this class; it stays one element until a caller assigns an array.
    ''' </summary>
    Public Property dblVectLPD() As Double()
        Get
            Return mVectLPD
        End Get
        Set(ByVal Value As Double())

            mVectLPD = Value
        End Set
    End Property

    Public Property dblVectTX() As Double()
        Get
            Return mVectTX
        End Get
        Set(ByVal Value As Double())

            mVectTX = Value
        End Set
    End Property
    Public Property dblVectX() As Double()
        Get
            Return mVectX
        End Get
        Set(ByVal Value As Double())

            mVectX = Value
        End Set
    End Property
    Public Property TotalInputControls() As Integer
        Get
            Return mTotalInputControls
        End Get
        Set(ByVal Value As Integer)

            mTotalInputControls = Value
        End Set
    End Property
    Public Property TotalOutputControls() As Integer
        Get
            Return mTotalOutputControls
        End Get
        Set(ByVal Value As Integer)

            mTotalOutputControls = Value
        End Set
    End Property
    Public Property TotalLevelControls() As Integer
        Get
            Return mTotalLevelControls
        End Get
        Set(ByVal Value As Integer)

            mTotalLevelControls = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored only; RedimentionArrays sizes arrays from intaBMatX, not from this value.
    ''' </summary>
    Public Property maxBmatx() As Integer
        Get
            Return mmaxBmatx
        End Get
        Set(ByVal Value As Integer)

            mmaxBmatx = Value
        End Set
    End Property
    Public Property dblXBMat() As Double()
        Get
            Return mXBmat
        End Get
        Set(ByVal Value As Double())

            mXBmat = Value
        End Set
    End Property
    Public Property dblTMat() As Double()
        Get
            Return mTMat
        End Get
        Set(ByVal Value As Double())

            mTMat = Value
        End Set
    End Property
    Public Property dblPMat() As Double()
        Get
            Return mPMat
        End Get
        Set(ByVal Value As Double())

            mPMat = Value
        End Set
    End Property

    Public Property dblKMat() As Double()
        Get
            Return mKMat
        End Get
        Set(ByVal Value As Double())

            mKMat = Value
        End Set
    End Property

    ''' <summary>
    ''' dblGAM, dblNU and dblMD are Nothing until assigned, so reading their elements before that
    ''' throws NullReferenceException.
    ''' </summary>
    Public Property dblGAM() As Double()
        Get
            Return mdblGAM
        End Get
        Set(ByVal Value As Double())

            mdblGAM = Value
        End Set
    End Property

    Public Property dblNU() As Double()
        Get
            Return mdblNU
        End Get
        Set(ByVal Value As Double())

            mdblNU = Value
        End Set
    End Property

    Public Property dblMD() As Double()
        Get
            Return mdblMD
        End Get
        Set(ByVal Value As Double())

            mdblMD = Value
        End Set
    End Property

    Public Property dblTTS() As Double(,)
        Get
            Return mdblTTS
        End Get
        Set(ByVal Value As Double(,))

            mdblTTS = Value
        End Set
    End Property
    ''' <summary>
    ''' Six elements (bounds 0 to 5) unless replaced through the setter.
    ''' </summary>
    Public Property dblNew() As Double()
        Get
            Return mdblNew
        End Get
        Set(ByVal Value As Double())

            mdblNew = Value
        End Set
    End Property
    Public Property dblOld() As Double()
        Get
            Return mdblOld
        End Get
        Set(ByVal Value As Double())

            mdblOld = Value
        End Set
    End Property
    Public Property dblVar() As Double
        Get
            Return mdblVar
        End Get
        Set(ByVal Value As Double)

            mdblVar = Value
        End Set
    End Property
    Public Property EGR() As Double
        Get
            Return megr
        End Get
        Set(ByVal Value As Double)

            megr = Value
        End Set
    End Property
    Public Property GOL() As Double
        Get
            Return mgol
        End Get
        Set(ByVal Value As Double)

            mgol = Value
        End Set
    End Property
    Public Property CCC() As Double
        Get
            Return mccc
        End Get
        Set(ByVal Value As Double)

            mccc = Value
        End Set
    End Property
    Public Property FAC() As Double
        Get
            Return mfac
        End Get
        Set(ByVal Value As Double)

            mfac = Value
        End Set
    End Property
    Public Property TempMax() As Double
        Get
            Return mdblTempMax
        End Get
        Set(ByVal Value As Double)

            mdblTempMax = Value
        End Set
    End Property

    Public Property AGdat() As GraphicType
        Get
            Return mAGdat
        End Get
        Set(ByVal Value As GraphicType)

            mAGdat = Value
        End Set
    End Property
End Class
