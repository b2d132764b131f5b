' Loads one XML settings document and gives the rest of the program typed access to it, and for a
' chosen model it builds a FormEntity profile from that document. The constructor picks the file
' and caches the Configuration element's values in fields, which the properties expose. Callers
' set ModelID, directly or through ChangeModel or ChangeModelType, before calling ConfigureForm,
' ConfigureFish or ConfigureCool. Each of those sets oModel, and the private loaders SimpleArray,
' MultidimentionalArray, LoadMatrix, LoadVector, CountControls and LoadPublications all read from
' oModel. Chart, form-size and configuration updates edit the same in-memory document and then
' save it back to XMLFile. Option Compare Text makes every string "=" comparison in the queries
' case-insensitive, such as Id, description, group and class; String methods like Contains and
' EndsWith are not affected.
Option Compare Text

Imports System.IO
Imports System.Text
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Threading
Imports System.Net
Imports Microsoft.VisualBasic.FileIO


Public Class XMLClass
#Region "Private Variables"
    ''' <summary>
    ''' The file name is joined to each candidate folder by plain concatenation. The AppData and
    ''' EXEPath getters add their own trailing backslash, but the develop-folder setting on the next
    ''' line is used as stored, so it needs its own.
    ''' </summary>
    Private strXMLBase As String = My.Settings.XMLFilename
    Private strXMLDevelop As String = My.Settings.XMLDevelop
    Private mXMLFile As String
    ''' <summary>
    ''' Starts as an empty document and is replaced only when XMLFile is set. If the constructor
    ''' finds no file, every query below runs against this empty document.
    ''' </summary>
    Private mXMLDocument As New XDocument
    ''' <summary>
    ''' Replaced by a new FormEntity at the start of each Configure call, so a failed call leaves a
    ''' partly filled profile rather than the previous one.
    ''' </summary>
    Private mProfile As FormEntity
    Private mModelID As String
    Private mModel As XElement
    ''' <summary>
    ''' The ModelProfile element matched by the last Configure call. It is Nothing when no profile
    ''' has that Id, and every private loader reads from it.
    ''' </summary>
    Private oModel As XElement
    ''' <summary>
    ''' Holds the first Configuration element, which is a live node of mXMLDocument.
    ''' ConfigureFolders writes into it, and SaveConfiguration persists those edits.
    ''' </summary>
    Private mConfiguration As XElement
    Private mTimeStart As Date
    Private mTimeElapsed As TimeSpan
    Private mFolder As String
    Private mAlternate As String
    Private mRichText As String
    Private mImport As String
    ''' <summary>
    ''' Built with its trailing backslash already in place. The AppData getter only adds one if it
    ''' is missing.
    ''' </summary>
    Private mAppData As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\PMP140\"
    ''' <summary>
    ''' Path.GetDirectoryName returns no trailing separator. The EXEPath getter appends one and
    ''' stores it back, which DevelopMachine needs for its "\bin\" test when the executable sits
    ''' directly in a folder named bin.
    ''' </summary>
    Private mEXEPath As String = Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath)
    Private mHostName As String = Dns.GetHostName()
    Private mDomanName As String = Thread.GetDomain().FriendlyName
    Private mCurretDirectory As String = Environment.CurrentDirectory
    Private mDevelopFolder As String

    Private mApplicationName As String
    Private mHighlight As Boolean
    ''' <summary>
    ''' These integers come from the configuration text through implicit conversion in the
    ''' constructor, so non-numeric text there throws during construction.
    ''' </summary>
    Private mMaximizePMP As Integer, mFormsIndependant As Integer
    Private mmnuSplash As Integer, mmnuToolbar As Integer
    Private mmnuStatus As Integer
    Private mDisclaimer As Integer
    Private mPrograms As String
    Private mPlatform As String
    Private mDomain As String
    Private mTimeFormatting As String
    Private mTempFormatting As String
    Private mInputControl As String
    Private mOutputControl As String
    Private mPubsControl As String
    Private mOptionControls As String
    Private mGraphsControl As String
    Private mInputHeader As String
    Private mInputDetails As String
    Private mcmdShowTable As String
    Private mcmdCalculate As String
    Private mTimeScale As String
    Private mOutputHeader As String
    Private mOutputDetails As String
    Private mErrorBuilder As StringBuilder
#End Region
#Region "Public Properties"
    Public Property TempFormatting() As String
        Get
            Return mTempFormatting
        End Get
        Set(ByVal value As String)
            ' Only a pattern that contains both "#" and "0" is kept; anything else becomes
            ' "0.###". For example "#0.00" is kept, while "0.00" (no "#") is replaced. A Nothing
            ' value throws at Contains.
            If value.Contains("#") And value.Contains("0") Then
                mTempFormatting = value
            Else
                mTempFormatting = "0.###"
            End If
        End Set
    End Property
    Public Property TimeFormatting() As String
        Get
            Return mTimeFormatting
        End Get
        Set(ByVal value As String)
            ' Same rule as TempFormatting: "0.0" has no "#" and falls back to "0.###".
            If value.Contains("#") And value.Contains("0") Then
                mTimeFormatting = value
            Else
                mTimeFormatting = "0.###"
            End If
        End Set
    End Property
    Public ReadOnly Property Highlight() As Boolean
        Get
            Return mHighlight
        End Get
    End Property
    Public ReadOnly Property Platform As String
        Get
            Return mPlatform
        End Get
    End Property
    Public ReadOnly Property Programs As String
        Get
            Return mPrograms
        End Get
    End Property
    Public ReadOnly Property Disclaimer As String
        Get
            ' The Integer field is returned through implicit conversion to String, so a stored 1
            ' comes back as "1".
            Return mDisclaimer
        End Get
    End Property
    Public Property XMLFile As String
        Get
            Return mXMLFile
        End Get
        Set(ByVal value As String)
            mXMLFile = value
            ' Setting the path loads the file at once, and any load error reaches the caller. The
            ' previous document is discarded even when the path is the same, which drops in-memory
            ' edits that were not saved.
            mXMLDocument = XDocument.Load(mXMLFile)
        End Set
    End Property
    Public Property ModelID As String
        Get
            Return mModelID
        End Get
        Set(ByVal value As String)
            mModelID = value
        End Set
    End Property
    Public ReadOnly Property Folder As String
        Get
            ' The backslash is added on first read and stored in the field. This throws when
            ' mFolder is Nothing, which is the case when the constructor found no file.
            If Not mFolder.EndsWith("\") Then mFolder += "\"
            Return mFolder
        End Get
    End Property
    Public ReadOnly Property Alternate As String
        Get
            If Not mAlternate.EndsWith("\") Then mAlternate += "\"
            Return mAlternate
        End Get
    End Property
    Public ReadOnly Property RichText As String
        Get
            ' First a trailing backslash is ensured, then an "rtf\" folder. For example "C:\Docs"
            ' becomes "C:\Docs\" and then "C:\Docs\rtf\". EndsWith is case-sensitive, so only the
            ' all-lower and all-upper endings are recognised; "Rtf\" gets another "rtf\" appended.
            If Not mRichText.EndsWith("\") Then mRichText += "\"
            If Not mRichText.EndsWith("rtf\") Then
                If Not mRichText.EndsWith("RTF\") Then
                    mRichText += "rtf\"
                End If
            End If
            Return mRichText
        End Get
    End Property
    Public ReadOnly Property EXEPath As String
        Get
            If Not mEXEPath.EndsWith("\") Then mEXEPath += "\"
            Return mEXEPath
        End Get
    End Property
    Public ReadOnly Property AppData As String
        Get
            If Not mAppData.EndsWith("\") Then mAppData += "\"
            Return mAppData
        End Get
    End Property
    Public ReadOnly Property HostName As String
        Get
            Return mHostName
        End Get
    End Property
    Public ReadOnly Property AppsName As String
        Get
            Return mApplicationName
        End Get
    End Property
    Public Property FormProfile As FormEntity
        Get
            Return mProfile
        End Get
        Set(ByVal value As FormEntity)
            mProfile = value
        End Set
    End Property
    Public Property Configuration As XElement
        Get
            Return mConfiguration
        End Get
        Set(ByVal value As XElement)
            mConfiguration = value
        End Set
    End Property
    Public Property Domain As String
        Get
            Return mDomain
        End Get
        Set(ByVal value As String)
            mDomain = value
        End Set
    End Property
    Public Property ImportFolder As String
        Get
            ' Like the other path getters, this normalises the stored field in place. The setter
            ' stores the value as given.
            If Not mImport.EndsWith("\") Then mImport += "\"
            Return mImport
        End Get
        Set(ByVal value As String)
            mImport = value
        End Set
    End Property
    Public ReadOnly Property InputControl As String
        Get
            Return mInputControl
        End Get
    End Property
    Public ReadOnly Property OutputControl As String
        Get
            Return mOutputControl
        End Get
    End Property
    Public ReadOnly Property PublicationControl As String
        Get
            Return mPubsControl
        End Get
    End Property
    Public ReadOnly Property OptionsControl As String
        Get
            Return mOptionControls
        End Get
    End Property
    Public ReadOnly Property GraphsControl As String
        Get
            Return mGraphsControl
        End Get
    End Property
    Public ReadOnly Property InputHeader As String
        Get
            Return mInputHeader
        End Get
    End Property
    Public ReadOnly Property InputDetails As String
        Get
            Return mInputDetails
        End Get
    End Property
    Public ReadOnly Property cmdShowTable As String
        Get
            Return mcmdShowTable
        End Get
    End Property
    Public ReadOnly Property cmdCalculate As String
        Get
            Return mcmdCalculate
        End Get
    End Property
    Public ReadOnly Property TimeScale As String
        Get
            Return mTimeScale
        End Get
    End Property
    Public ReadOnly Property OutputHeader As String
        Get
            Return mOutputHeader
        End Get
    End Property
    Public ReadOnly Property OutputDetails As String
        Get
            Return mOutputDetails
        End Get
    End Property
    Public Property MaximizePMP As Integer
        Get
            Return mMaximizePMP
        End Get
        Set(ByVal value As Integer)
            mMaximizePMP = value
        End Set
    End Property
    Public Property FormsIndependant As Integer
        Get
            Return mFormsIndependant
        End Get
        Set(ByVal value As Integer)
            mFormsIndependant = value
        End Set
    End Property
    Public Property mnuSplash As Integer
        Get
            Return mmnuSplash
        End Get
        Set(ByVal value As Integer)
            mmnuSplash = value
        End Set
    End Property
    Public Property mnuToolbar As Integer
        Get
            Return mmnuToolbar
        End Get
        Set(ByVal value As Integer)
            mmnuToolbar = value
        End Set
    End Property
    Public Property mnuStatus As Integer
        Get
            Return mmnuStatus
        End Get
        Set(ByVal value As Integer)
            mmnuStatus = value
        End Set
    End Property
#Region "TimeStamp"
    Public Property [TimeStart] As Date
        Get
            Return mTimeStart
        End Get
        Set(value As Date)
            mTimeStart = value
        End Set
    End Property
    ''' <summary>
    ''' The result is the argument minus TimeStart. With TimeStart 10:00:00 and an argument of
    ''' 10:00:05 it gives 5 seconds, and an earlier argument gives a negative span. If TimeStart was
    ''' never set it is Date.MinValue, so the span runs from year 1.
    ''' </summary>
    Public ReadOnly Property TimeElapsed(ByVal mDate As DateTime) As TimeSpan
        Get
            Return (mDate - mTimeStart)
        End Get
    End Property
#End Region

#End Region
#Region "Constructor"
    Public Sub New()
        ' On a develop machine only the develop folder is tried. Otherwise the first existing file
        ' wins, in this order: AppData, the executable folder, the AppDomain base directory. If
        ' none exists, XMLFile stays Nothing and the configuration block below is skipped.
        If DevelopMachine() Then
            'change file location to the folder on which the application is being developed
            If File.Exists(strXMLDevelop & strXMLBase) Then
                XMLFile = strXMLDevelop & strXMLBase
            End If
        Else
            ' FileSystem.FileExists here and File.Exists above both answer whether the file is
            ' present; the two are used interchangeably.
            If FileSystem.FileExists(AppData & strXMLBase) Then
                XMLFile = AppData & strXMLBase
            Else
                If FileSystem.FileExists(EXEPath & strXMLBase) Then
                    XMLFile = EXEPath & strXMLBase
                Else
                    If FileSystem.FileExists(AppDomain.CurrentDomain.BaseDirectory.ToString & strXMLBase) Then
                        XMLFile = AppDomain.CurrentDomain.BaseDirectory.ToString & strXMLBase
                    End If
                End If
            End If
        End If

        ' Checking XMLFile works because only a successful Load through the setter gives it a
        ' value; an exception from Load escapes the constructor instead.
        If XMLFile IsNot Nothing Then
            ' First throws when the document has no Configuration element. ConfigureFolders must
            ' run before the folder fields are read so that they pick up its rewrite; on a
            ' non-develop machine it also saves the file.
            mConfiguration = (From oP In mXMLDocument.Descendants("Configuration")).First
            ConfigureFolders()
            mFolder = mConfiguration.Element("Folder").Value
            mAlternate = mConfiguration.Element("Alternate").Value
            mRichText = mConfiguration.Element("RichText").Value
            mImport = mConfiguration.Element("ImportTemp").Value
            mApplicationName = mConfiguration.Element("ApplicationName").Value
            ' Each Element call returns Nothing for a missing child, which makes .Value throw.
            ' Numeric fields also throw on text that does not convert to Integer.
            mMaximizePMP = mConfiguration.Element("MaximizePMP").Value
            mFormsIndependant = mConfiguration.Element("FormsIndependant").Value
            mmnuSplash = mConfiguration.Element("mnuSplashForm").Value
            mmnuToolbar = mConfiguration.Element("mnuToolbar").Value
            mmnuStatus = mConfiguration.Element("mnuStatus").Value
            mDisclaimer = mConfiguration.Element("Disclaimer").Value
            mDomain = mConfiguration.Element("Domain").Value
            ' These go through the property setters, so a malformed pattern in the file is
            ' replaced by "0.###".
            TimeFormatting = mConfiguration.Element("timeformatting").Value
            TempFormatting = mConfiguration.Element("tempformatting").Value
            mInputControl = mConfiguration.Element("Formcontrols").Element("InputControl").Value
            mOutputControl = mConfiguration.Element("Formcontrols").Element("OutputControl").Value
            mPubsControl = mConfiguration.Element("Formcontrols").Element("PubsControl").Value
            mOptionControls = mConfiguration.Element("Formcontrols").Element("OptionControls").Value
            mGraphsControl = mConfiguration.Element("Formcontrols").Element("GraphsControl").Value
            mInputHeader = mConfiguration.Element("Formcontrols").Element("InputHeader").Value
            mOutputHeader = mConfiguration.Element("Formcontrols").Element("OutputHeader").Value
            mOutputDetails = mConfiguration.Element("Formcontrols").Element("OutputDetails").Value
            mInputDetails = mConfiguration.Element("Formcontrols").Element("InputDetails").Value
            mcmdCalculate = mConfiguration.Element("Formcontrols").Element("cmdCalculate").Value
            mcmdShowTable = mConfiguration.Element("Formcontrols").Element("cmdShowTable").Value
            mTimeScale = mConfiguration.Element("Formcontrols").Element("TimeScale").Value
        End If
    End Sub
#End Region
#Region "Methods"

#Region "Tooltips"
    Public Function RetrieveTooltip(ByVal ControlName As String) As String
        ' ControlName is used as an XML element name, so it is matched case-sensitively, and a
        ' name that is not a valid XML name throws. A missing tooltip throws
        ' NullReferenceException.
        Return mConfiguration.Element("Tooltips").Element(ControlName).Value
    End Function
#End Region

    ''' <summary>
    ''' Chooses the documents folder and writes it into the in-memory Configuration. Example: an
    ''' executable at C:\App gives "C:\App\", with no "bin\", so Folder and Alternate become
    ''' "C:\App\" and RichText becomes "C:\App\RTF\". The result is True only when that folder
    ''' exists. On a non-develop machine the document is saved whether or not anything changed.
    ''' </summary>
    Public Function ConfigureFolders() As Boolean
        Dim flgAction As Boolean = False
        Dim strFolder As String = String.Empty
        Dim bDevelop As Boolean = DevelopMachine()

        If Not bDevelop Then
            'This allows to select a different between EXEPath (BIN) folder and other options
            strFolder = EXEPath

            If strFolder.Contains("bin\") Then
                strFolder = My.Settings.PMPDocs
            End If
        Else
            strFolder = My.Settings.PMPDocs
        End If

        ' Ensures a trailing backslash, so the "RTF\" suffix below forms a subfolder path.
        strFolder = ValidateFolder(strFolder)

        If Directory.Exists(strFolder) Then
            mConfiguration.Element("Folder").Value = strFolder
            mConfiguration.Element("Alternate").Value = strFolder
            mConfiguration.Element("RichText").Value = strFolder & "RTF\"
            flgAction = True
        End If

        If Not bDevelop Then
            SaveConfiguration()
        End If

        Return flgAction
    End Function

    ''' <summary>
    ''' Builds a full profile for mModelID: menu data, control counts, publications, scalar indexes,
    ''' arrays chosen by model id, then the control lists. Any exception inside the Try is shown in
    ''' a message box, and the result is False.
    ''' </summary>
    Public Function ConfigureForm() As Boolean
        mProfile = New FormEntity()
        ' oMenus is a deferred query over every Menu with a matching Id. The .@ axis on it reads
        ' the attribute of the first match, and gives Nothing when there is none.
        Dim oMenus = (From oP In mXMLDocument.Descendants("Menu") Where oP.@Id = mModelID Select oP)
        ' FirstOrDefault leaves oModel Nothing for an unknown id. The first oModel.Element call
        ' below then throws, and the Catch turns that into False.
        oModel = (From oM In mXMLDocument.Descendants("ModelProfile") Where oM.@Id = mModelID Select oM).FirstOrDefault
        Try

            mProfile.Formbase = oModel.Element("Formbase").Value
            mProfile.FormTitle = oModel.Element("FormTitle").Value
            mProfile.MenuOption.ID = oMenus.@Id
            mProfile.MenuOption.Title = oMenus.@description
            mProfile.MenuOption.Name = oMenus.@name
            mProfile.MenuOption.Active = oMenus.@active
            mProfile.MenuOption.Index = oMenus.@idx
            ' Class, form text and size live on the Menu's parent element. First throws when no
            ' Menu matches.
            mProfile.MenuOption.MenuClass = oMenus.First.Parent.Attribute("class").Value
            mProfile.MenuOption.FormText = oMenus.First.Parent.Attribute("formtext").Value
            mProfile.MenuOption.Size = New FormSize(oMenus.First.Parent.Attribute("size").Value)
            ' CountControls reads oModel, so these counts must come after oModel is assigned.
            mProfile.TotalInputControls = CountControls("InConditions")
            mProfile.TotalOutputControls = CountControls("OutControls")
            mProfile.TotalLevelControls = CountControls("InLevels")
            LoadPublications()


            'indexes
            mProfile.dblLPDLimit = oModel.Element("dblLPDLimit").Value
            mProfile.dblMPD = oModel.Element("dblMPD").Value
            mProfile.FlagMPD = oModel.Element("flgMPD").Value
            mProfile.intaBMatX = oModel.Element("intaBMatX").Value
            mProfile.intaBMatY = oModel.Element("intaBMatY").Value
            mProfile.maxBmatx = oModel.Element("maxBmatx").Value
            mProfile.intaMatXSize = oModel.Element("intaMatXSize").Value
            mProfile.intaMatYSize = oModel.Element("intaMatYSize").Value
            mProfile.intMaxP = oModel.Element("intMaxP").Value
            mProfile.intModT = oModel.Element("intModT").Value
            mProfile.intNumParms = oModel.Element("intNumParms").Value
            mProfile.intNumPubs = oModel.Element("intNumPubs").Value
            mProfile.numP = oModel.Element("numP").Value


            'Dimensioning Arrays before assuming any values
            mProfile.RedimentionArrays(mModelID)
            ' The id text is converted to a number to pick a loader. "21" runs ConfigureThermal
            ' and "2021133" runs ConfigureGrowth. An id in no listed case, such as 27, loads no
            ' arrays but still loads the controls. Non-numeric text throws and is caught below.
            Select Case CInt(mModelID)
                Case 0 To 19, 2021133, 202501, 202638, 202639, 202640
                    ConfigureGrowth()
                Case 20 To 22, 202110, 202111, 2021131, 2021135, 2021149, 2021177, 2022176, 2022129, 2023118, 2023151
                    ConfigureThermal()
                Case 23 To 26
                    ConfigureSurvival()
                Case 31 To 36
                    ConfigureIrradiation()
                Case 37 To 38
                    ConfigureBotulinum()
            End Select

            'load controls inputs, publications and outputs
            Dim oCustom As IEnumerable(Of XElement) = (From oM In oModel.Descendants("Controls") Select oM)
            LoadInputControls(oCustom)
            LoadOuputControls(oCustom)
            LoadLevelControls(oCustom)

            Return True

        Catch ex As Exception
            ' A new builder is made on each failure, so the message holds only the current error.
            mErrorBuilder = New StringBuilder
            mErrorBuilder.AppendLine("An error has occurred while loading data into class.")
            mErrorBuilder.AppendLine(ex.Message)
            mErrorBuilder.AppendLine()
            mErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(mErrorBuilder.ToString, "PMP 2026")
        End Try
        Return False
    End Function
    ''' <summary>
    ''' A lighter profile: menu data, publications, the input-control count and the input controls
    ''' only. No indexes or arrays are read. Failures are reported the same way as in ConfigureForm.
    ''' </summary>
    Public Function ConfigureFish() As Boolean
        mProfile = New FormEntity()

        Dim oMenus = (From oP In mXMLDocument.Descendants("Menu") Where oP.@Id = mModelID Select oP)
        oModel = (From oM In mXMLDocument.Descendants("ModelProfile") Where oM.@Id = mModelID Select oM).FirstOrDefault

        Try
            mProfile.Formbase = oModel.Element("Formbase").Value
            mProfile.FormTitle = oModel.Element("FormTitle").Value
            mProfile.MenuOption.ID = oMenus.@Id
            mProfile.MenuOption.Title = oMenus.@description
            mProfile.MenuOption.Name = oMenus.@name
            mProfile.MenuOption.Active = oMenus.@active
            mProfile.MenuOption.Index = oMenus.@idx
            mProfile.MenuOption.MenuClass = oMenus.First.Parent.Attribute("class").Value
            mProfile.MenuOption.FormText = oMenus.First.Parent.Attribute("formtext").Value
            mProfile.MenuOption.Size = New FormSize(oMenus.First.Parent.Attribute("size").Value)
            LoadPublications()
            mProfile.TotalInputControls = CountControls("InConditions")

            'load controls inputs, publications and outputs
            Dim oCustom As IEnumerable(Of XElement) = (From oM In oModel.Descendants("Controls") Select oM)
            LoadInputControls(oCustom)

            Return True

        Catch ex As Exception
            mErrorBuilder = New StringBuilder
            mErrorBuilder.AppendLine("An error has occurred while loading data into class.")
            mErrorBuilder.AppendLine(ex.Message)
            mErrorBuilder.AppendLine()
            mErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(mErrorBuilder.ToString, "PMP 2026")
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Loads the scalar parameters and one matrix. Failures are reported the same way as in
    ''' ConfigureForm.
    ''' </summary>
    Public Function ConfigureCool() As Boolean
        mProfile = New FormEntity()

        Dim oMenus = (From oP In mXMLDocument.Descendants("Menu") Where oP.@Id = mModelID Select oP)
        oModel = (From oM In mXMLDocument.Descendants("ModelProfile") Where oM.@Id = mModelID Select oM).FirstOrDefault

        Try
            mProfile.Formbase = oModel.Element("Formbase").Value
            mProfile.FormTitle = oModel.Element("FormTitle").Value
            mProfile.MenuOption.ID = oMenus.@Id
            mProfile.MenuOption.Title = oMenus.@description
            mProfile.MenuOption.Name = oMenus.@name
            mProfile.MenuOption.Active = oMenus.@active
            mProfile.MenuOption.Index = oMenus.@idx
            mProfile.MenuOption.MenuClass = oMenus.First.Parent.Attribute("class").Value
            mProfile.MenuOption.FormText = oMenus.First.Parent.Attribute("formtext").Value
            mProfile.MenuOption.Size = New FormSize(oMenus.First.Parent.Attribute("size").Value)
            LoadPublications()

            mProfile.intModT = oModel.Element("intModT").Value
            mProfile.dblal = oModel.Element("dblal").Value
            mProfile.dblbl = oModel.Element("dblbl").Value
            mProfile.dblag = oModel.Element("dblag").Value
            mProfile.dblbg = oModel.Element("dblbg").Value
            mProfile.dblTmin = oModel.Element("dblTmin").Value
            mProfile.dblTMax = oModel.Element("dblTMax").Value
            mProfile.dblpdcfu = oModel.Element("dblpdcfu").Value
            mProfile.dbltp1 = oModel.Element("dbltp1").Value
            mProfile.dblrho = oModel.Element("dblrho").Value
            mProfile.intaBMatY = oModel.Element("intaBMatY").Value
            mProfile.intNumPubs = oModel.Element("intNumPubs").Value

            'dimension matrix
            ReDim mProfile.dblBMat(mProfile.intaBMatY, mProfile.intaBMatY)
            LoadMatrix("dblBMat", mProfile.dblBMat)

            Return True

        Catch ex As Exception
            mErrorBuilder = New StringBuilder
            mErrorBuilder.AppendLine("An error has occurred while loading data into class.")
            mErrorBuilder.AppendLine(ex.Message)
            mErrorBuilder.AppendLine()
            mErrorBuilder.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(mErrorBuilder.ToString, "PMP 2026")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' The same sequence that begins the model-specific Configure methods. Each helper catches and
    ''' reports its own errors, so one missing key shows a message and the remaining loads still
    ''' run.
    ''' </summary>
    Private Sub ConfigureCommon()
        SimpleArray("DegF", mProfile.dblDegF)
        SimpleArray("TDegF", mProfile.dblTDegF)
        SimpleArray("intValType", mProfile.intValType)
        MultidimentionalArray("dblParmVal", mProfile.dblParmVal)
        MultidimentionalArray("intaSubScr", mProfile.intaSubScr)
        LoadMatrix("dblBMat", mProfile.dblBMat)
    End Sub
    ''' <summary>
    ''' Growth models also get the C matrix and the GT and LPD vectors.
    ''' </summary>
    Private Sub ConfigureGrowth()

        SimpleArray("DegF", mProfile.dblDegF)
        SimpleArray("TDegF", mProfile.dblTDegF)
        SimpleArray("intValType", mProfile.intValType)
        MultidimentionalArray("dblParmVal", mProfile.dblParmVal)
        MultidimentionalArray("intaSubScr", mProfile.intaSubScr)
        LoadMatrix("dblBMat", mProfile.dblBMat)
        LoadMatrix("dblCMat", mProfile.dblCMat)
        ' FormProfile returns mProfile, and its FlagMPD was read from flgMPD in ConfigureForm, so
        ' this must run after that assignment. LoadVector returns Nothing on error, which replaces
        ' the profile's vector.
        If FormProfile.FlagMPD Then
            LoadMatrix("dblMMPD", mProfile.dblMMPD)
            mProfile.dblVMPD = LoadVector("VMPD")
        End If
        mProfile.dblVectGT = LoadVector("GT")
        mProfile.dblVectLPD = LoadVector("LPD")

    End Sub
    ''' <summary>
    ''' Thermal models add dblTMat as a flat array on top of the common loads.
    ''' </summary>
    Private Sub ConfigureThermal()

        SimpleArray("DegF", mProfile.dblDegF)
        SimpleArray("TDegF", mProfile.dblTDegF)
        SimpleArray("intValType", mProfile.intValType)
        SimpleArray("dblTMat", mProfile.dblTMat)
        MultidimentionalArray("dblParmVal", mProfile.dblParmVal)
        MultidimentionalArray("intaSubScr", mProfile.intaSubScr)
        LoadMatrix("dblBMat", mProfile.dblBMat)

    End Sub
    ''' <summary>
    ''' Survival loads the same keys as thermal.
    ''' </summary>
    Private Sub ConfigureSurvival()
        SimpleArray("DegF", mProfile.dblDegF)
        SimpleArray("TDegF", mProfile.dblTDegF)
        SimpleArray("intValType", mProfile.intValType)
        SimpleArray("dblTMat", mProfile.dblTMat)
        MultidimentionalArray("dblParmVal", mProfile.dblParmVal)
        MultidimentionalArray("intaSubScr", mProfile.intaSubScr)
        LoadMatrix("dblBMat", mProfile.dblBMat)
    End Sub
    ''' <summary>
    ''' Irradiation adds the GT vector to the thermal set of loads.
    ''' </summary>
    Private Sub ConfigureIrradiation()
        SimpleArray("DegF", mProfile.dblDegF)
        SimpleArray("TDegF", mProfile.dblTDegF)
        SimpleArray("intValType", mProfile.intValType)
        SimpleArray("dblTMat", mProfile.dblTMat)
        MultidimentionalArray("dblParmVal", mProfile.dblParmVal)
        MultidimentionalArray("intaSubScr", mProfile.intaSubScr)
        LoadMatrix("dblBMat", mProfile.dblBMat)
        mProfile.dblVectGT = LoadVector("GT")
    End Sub
    ''' <summary>
    ''' Botulinum adds the flat dblPMat and dblKMat arrays.
    ''' </summary>
    Private Sub ConfigureBotulinum()
        SimpleArray("DegF", mProfile.dblDegF)
        SimpleArray("TDegF", mProfile.dblTDegF)
        SimpleArray("intValType", mProfile.intValType)
        SimpleArray("dblTMat", mProfile.dblTMat)
        SimpleArray("dblPMat", mProfile.dblPMat)
        SimpleArray("dblKMat", mProfile.dblKMat)
        MultidimentionalArray("dblParmVal", mProfile.dblParmVal)
        MultidimentionalArray("intaSubScr", mProfile.intaSubScr)
        LoadMatrix("dblBMat", mProfile.dblBMat)
    End Sub

    ''' <summary>
    ''' Every child of every InConditions element becomes one input control, appended in document
    ''' order. A child that is not an element fails the cast, and the exception reaches the caller's
    ''' Try.
    ''' </summary>
    Public Sub LoadInputControls(ByVal oMenu As IEnumerable(Of XElement))
        Dim mCustom As IEnumerable(Of XElement) = (From oIn In oMenu.Descendants("InConditions") Select oIn)
        For Each itm As XElement In mCustom.Nodes
            Dim oControl As New CustomControls
            oControl.TypeControl = "InConditions"
            oControl.ControlID = itm.Attribute("id").Value
            oControl.DataValue = itm.Attribute("value").Value
            oControl.MinValue = itm.Attribute("min").Value
            oControl.MaxValue = itm.Attribute("max").Value
            oControl.NoDecimals = itm.Attribute("decimals").Value
            ' Attribute names are case-sensitive XML names, so the element must spell "Increment"
            ' with a capital I.
            oControl.Increment = itm.Attribute("Increment").Value
            ' The texts are taken by position, not by element name. The first four child nodes
            ' must be the title, two subtitles and the conversion, in that order; fewer than four
            ' throws.
            oControl.Title = CType(itm.Nodes()(0), XElement).Value
            oControl.Subtitle1 = CType(itm.Nodes()(1), XElement).Value
            oControl.Subtitle2 = CType(itm.Nodes()(2), XElement).Value
            oControl.Convertion = CType(itm.Nodes()(3), XElement).Value
            mProfile.InputControl.Add(oControl)
        Next
    End Sub
    ''' <summary>
    ''' Output controls carry their limits and title as attributes. Nothing is read from child
    ''' elements, unlike input and level controls.
    ''' </summary>
    Public Sub LoadOuputControls(ByVal oMenu As IEnumerable(Of XElement))
        Dim mOutput As IEnumerable(Of XElement) = (From oIn In oMenu.Descendants("OutControls") Select oIn)
        For Each itm As XElement In mOutput.Nodes
            Dim oControl As New CustomControls
            oControl.TypeControl = "OutControls"
            oControl.ControlID = itm.Attribute("id").Value
            oControl.DataValue = itm.Attribute("value").Value
            oControl.LCL = itm.Attribute("LCL").Value
            oControl.UCL = itm.Attribute("UCL").Value
            oControl.Title = itm.Attribute("Title").Value
            mProfile.OutputControl.Add(oControl)
        Next
    End Sub
    ''' <summary>
    ''' Same layout and positional child rules as LoadInputControls, but the source is InLevels and
    ''' the target is LevelControl.
    ''' </summary>
    Public Sub LoadLevelControls(ByVal oMenu As IEnumerable(Of XElement))
        Dim mOutput As IEnumerable(Of XElement) = (From oIn In oMenu.Descendants("InLevels") Select oIn)
        For Each itm As XElement In mOutput.Nodes
            Dim oControl As New CustomControls
            oControl.TypeControl = "InLevels"
            oControl.ControlID = itm.Attribute("id").Value
            oControl.DataValue = itm.Attribute("value").Value
            oControl.MinValue = itm.Attribute("min").Value
            oControl.MaxValue = itm.Attribute("max").Value
            oControl.NoDecimals = itm.Attribute("decimals").Value
            oControl.Increment = itm.Attribute("Increment").Value
            oControl.Title = CType(itm.Nodes()(0), XElement).Value
            oControl.Subtitle1 = CType(itm.Nodes()(1), XElement).Value
            oControl.Subtitle2 = CType(itm.Nodes()(2), XElement).Value
            oControl.Convertion = CType(itm.Nodes()(3), XElement).Value
            mProfile.LevelControl.Add(oControl)
        Next
    End Sub

    Public Sub SaveConfiguration()
        ' Writes the whole in-memory document, including edits made by ConfigureFolders,
        ' UpdateChartConfig or SaveFormSize, to the file it was loaded from.
        mXMLDocument.Save(XMLFile)
    End Sub
    Public Function UpdataConfiguration(ByVal Key As String, ByVal oValue As Object) As Boolean
        Try
            ' The key is looked up at any depth under Configuration. The Value setter on the
            ' sequence writes only to the first matching element.
            Dim oNodes = (From el In mXMLDocument.Descendants("Configuration").Descendants(Key) Select el)
            oNodes.Value = oValue
            mXMLDocument.Save(XMLFile)
            Return True
        Catch ex As Exception
        End Try
        ' The result is True only when the save happened. Exceptions are swallowed and give
        ' False.
        Return False
    End Function
    ''' <summary>
    ''' Copies the chart-area colours and each listed series' colour and border width into the
    ''' document, then saves. The result is True only after a successful Save.
    ''' </summary>
    Public Function UpdateChartConfig(ByVal oParameters As GraphParameters) As Boolean
        Dim oUndo As New List(Of Action)
        Try
            'Chart Properties
            Dim oChartProp As XElement = (From oP In mXMLDocument.Descendants("ChartArea") Select oP).First
            ' Edits go into the in-memory document before Save. If a later step throws, for
            ' example First on a SeriesID with no series element, the earlier edits are
            ' restored in the Catch below.
            oUndo.Add(KeepValue(oChartProp.Element("BackColor")))
            oChartProp.Element("BackColor").Value = oParameters.BackColor
            oUndo.Add(KeepValue(oChartProp.Element("BackSecondaryColor")))
            oChartProp.Element("BackSecondaryColor").Value = oParameters.BackSecondaryColor

            'DataSeries Properties
            For Each oItem As SeriesParameters In oParameters.SeriesParams
                ' Series are matched on their id attribute case-insensitively. The same element
                ' can be edited twice if two SeriesParams share an id.
                Dim oSeries = (From oP In mXMLDocument.Descendants("series") Where oP.@id = oItem.SeriesID Select oP).First
                oUndo.Add(KeepValue(oSeries.Element("Color")))
                oSeries.Element("Color").Value = oItem.SeriesColor
                oUndo.Add(KeepValue(oSeries.Element("BorderWidth")))
                oSeries.Element("BorderWidth").Value = oItem.BorderWidth
            Next


            mXMLDocument.Save(XMLFile)
            Return True
        Catch ex As Exception
            ' The undo list is replayed newest first, so an element edited twice gets its oldest
            ' value back last. Example: a series at Red is set to Blue, which captures Red, then
            ' to Green, which captures Blue; the undo restores Blue and then Red. The undo also
            ' runs when Save itself fails.
            For i As Integer = oUndo.Count - 1 To 0 Step -1
                oUndo(i).Invoke()
            Next
        End Try
        ' The result is False when any step above failed.
        Return False
    End Function
    Private Function KeepValue(ByVal oElement As XElement) As Action
        ' The current text is captured before the edit. A missing element throws here, before
        ' anything changes, and lands in the caller's Catch.
        Dim sValue As String = oElement.Value
        Return Sub() oElement.Value = sValue
    End Function
    Public Sub SaveFormSize(ByVal sSize As String)
        ' Writes to the same parent "size" attribute that ConfigureForm turns into a FormSize,
        ' then saves. First throws when no Menu has the current ModelID.
        Dim oMenus = (From oP In mXMLDocument.Descendants("Menu") Where oP.@Id = mModelID Select oP).First
        oMenus.Parent.Attribute("size").Value = sSize
        SaveConfiguration()
    End Sub


    ''' <summary>
    ''' Writes the data attribute of each child of the elements named key into oArr, starting at
    ''' index 0. Three children with data "1.5", "2" and "3" fill oArr(0) to oArr(2). The array must
    ''' already be large enough: an extra child throws, the message is shown, and the earlier values
    ''' stay. CDbl uses the current culture.
    ''' </summary>
    Private Sub SimpleArray(ByVal key As String, ByRef oArr As Object)
        Dim i As Integer
        Try
            i = 0
            ' Nodes spans the children of every matching element, so two elements with the same
            ' key keep counting on from one index sequence.
            For Each itm As XElement In (From oM In oModel.Descendants(key) Select oM).Nodes
                oArr(i) = CDbl(itm.@data)
                i += 1
            Next
        Catch ex As Exception
            Dim oError As New StringBuilder
            oError.AppendLine("Error occurred loading single array!")
            oError.AppendLine("Description: " & ex.Message.ToString)
            oError.AppendLine()
            oError.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(oError.ToString(), "PMP 2026")
        End Try
    End Sub
    ''' <summary>
    ''' Each child of the key element is a row and each grandchild is one value in that row. Rows "a
    ''' b" and "c d" fill (0,0)=a, (0,1)=b, (1,0)=c and (1,1)=d. With no matching element the array
    ''' is left untouched.
    ''' </summary>
    Private Sub MultidimentionalArray(ByVal key As String, ByRef oArr As Object)
        Try
            Dim oMns As IEnumerable(Of XElement) = (From o In oModel.Descendants(key) Select o)
            Dim i As Integer = 0
            If oMns.Count = 0 Then Exit Sub
            For Each oSub As XElement In oMns.Nodes
                Dim j As Integer = 0
                For Each oMat As XNode In oSub.Nodes
                    oArr(i, j) = CDbl(CType(oMat, XElement).Value)
                    j += 1
                Next
                i += 1
            Next
        Catch ex As Exception
            Dim oError As New StringBuilder
            oError.AppendLine("Error occurred loading Multi-dimentional Array!")
            oError.AppendLine("Description: " & ex.Message.ToString)
            oError.AppendLine()
            oError.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(oError.ToString(), "PMP 2026")
        End Try
    End Sub
    Private Sub LoadMatrix(ByVal key As String, ByRef oArr As Object)
        Try
            ' Same row and column filling as MultidimentionalArray, but the source is a Matrix
            ' element whose name attribute equals key. This comparison is case-insensitive.
            Dim oMns As IEnumerable(Of XElement) = (From oM In oModel.Descendants("Matrix") Where oM.@name = key Select oM)
            Dim i As Integer = 0
            If oMns.Count = 0 Then Exit Sub
            For Each oSub As XElement In oMns.Nodes
                Dim j As Integer = 0
                For Each oMat As XNode In oSub.Nodes
                    oArr(i, j) = CDbl(CType(oMat, XElement).Value)
                    j += 1
                Next
                i += 1
            Next
        Catch ex As Exception
            Dim oError As New StringBuilder
            oError.AppendLine("Error occurred loading data Matrix!")
            oError.AppendLine("Description: " & ex.Message.ToString)
            oError.AppendLine()
            oError.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(oError.ToString(), "PMP 2026")
        End Try
    End Sub
    Private Function LoadVector(ByVal key As String) As Double()
        Dim iPos As Integer = 0
        Try
            ' The array is sized from the child count of the matching Vector elements. Three
            ' children give New Double(2), which has three slots, and no match gives an empty
            ' array, not Nothing.
            Dim oVector() As Double = New Double((From oM In oModel.Descendants("Vector") Where oM.@id = key Select oM).Nodes.Count - 1) {}
            For Each itm As XElement In (From oM In oModel.Descendants("Vector").Where(Function(c) c.@id = key) Select oM).Nodes
                ' The data text is converted to Double implicitly. A conversion error shows the
                ' message, and the method returns Nothing instead of a partial array.
                oVector(iPos) = itm.Attribute("data").Value
                iPos += 1
            Next
            Return oVector
        Catch ex As Exception
            Dim oError As New StringBuilder
            oError.AppendLine("Error occurred loading vectors array!")
            oError.AppendLine("Description: " & ex.Message.ToString)
            oError.AppendLine()
            oError.AppendLine("Trace: " & ex.StackTrace.ToString)
            MessageBox.Show(oError.ToString(), "PMP 2026")
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Reads the attribute named Name on the first Menu for ModelID as a Boolean. A missing menu,
    ''' missing attribute or text that does not convert all give False through the swallowed
    ''' exception.
    ''' </summary>
    Public Function RetrieveAtmosphere(ByVal Name As String) As Boolean
        Dim flgAtm As Boolean = False
        Try
            Dim oResult = (From oP In mXMLDocument.Descendants("Menu") Where oP.@Id = ModelID Select oP).First
            flgAtm = oResult.Attribute(Name).Value
        Catch ex As Exception
        End Try
        Return flgAtm
    End Function

    ''' <summary>
    ''' Returns the descriptions of the active children ("1" only) of Model elements matching both
    ''' group and class, in document order. Without a class argument only Models whose class is
    ''' "none" match.
    ''' </summary>
    Public Function RetrieveComboData(ByVal group As String, Optional menuClass As String = "none") As List(Of String)
        'Collect data to combo box lists
        Dim oModels = (From oM In mXMLDocument.Descendants("Model") Where oM.@group = group And oM.@class = menuClass Select oM)
        Dim oList As New List(Of String)
        For Each itm As XElement In oModels.Nodes
            If itm.@active = "1" Then
                oList.Add(itm.@description)
            End If
        Next
        Return oList
    End Function
    Public Sub LoadPublications()
        ' With no Publication element, sPros is Nothing. The first line in the Try then throws,
        ' and the profile gets the single placeholder item.
        Dim sPros As XElement = (From oM In oModel.Descendants("Publication") Select oM).FirstOrDefault
        Try
            mProfile.Publications.ReferenceID = sPros.Element("ReferenceID").Value
            For Each oPub As XElement In sPros.Nodes
                ' XName comparison is case-sensitive, so only children named exactly Item are
                ' added. ReferenceID and any other children are skipped.
                If oPub.Name = "Item" Then
                    Dim sValue As String = oPub.Value
                    mProfile.Publications.Item.Add(sValue)
                End If
            Next
        Catch ex As Exception
            mProfile.Publications.Item.Add("No publications found!")
        End Try
    End Sub

    ''' <summary>
    ''' Reads every child of the cooling elements into CoolTemp objects numbered from 1 in document
    ''' order. The first cooling element's highlight attribute sets the Highlight property. With no
    ''' cooling element the list is empty and Highlight keeps its previous value.
    ''' </summary>
    Public Function RetrieveTemperatures() As List(Of CoolTemp)
        Dim lieTemp As New List(Of CoolTemp)
        Dim sCool = (From oP In mXMLDocument.Descendants("cooling") Select oP)
        Dim oLen As Integer = 1
        If sCool.Count <> 0 Then
            mHighlight = sCool.First.Attribute("highlight").Value
            For Each oT As XElement In sCool.Nodes
                Dim oTem As New CoolTemp(oLen, oT.@time, oT.@tempc, oT.@tempf)
                lieTemp.Add(oTem)
                oLen += 1
            Next
        End If
        Return lieTemp
    End Function

    Public Function RetrieveSeries(ByVal mSeries As String) As System.Windows.Forms.DataVisualization.Charting.Series
        Dim oCh As New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim oSeries = (From oP In mXMLDocument.Descendants("series") Where oP.@id = mSeries Select oP).First
        oCh.Name = mSeries
        ' Color is stored as integer text and read as an ARGB value, which is the form
        ' UpdateChartConfig writes back from SeriesColor. First throws for an unknown series id.
        oCh.Color = System.Drawing.Color.FromArgb(oSeries.Element("Color").Value)
        oCh.BorderWidth = CInt(oSeries.Element("BorderWidth").Value)
        oCh.ChartType = CType(oSeries.Element("ChartType").Value, DataVisualization.Charting.SeriesChartType)
        oCh.LegendText = oSeries.Element("LegendText").Value
        Return oCh
    End Function

    Public Sub ChartColor(ByRef ChartArea As DataVisualization.Charting.ChartArea)
        Dim oChartProp As XElement = (From oP In mXMLDocument.Descendants("ChartArea") Select oP).First
        ' Only the first ChartArea element is used, the same one UpdateChartConfig edits.
        ChartArea.BackColor = System.Drawing.Color.FromArgb(oChartProp.Element("BackColor").Value)
        ChartArea.BackSecondaryColor = System.Drawing.Color.FromArgb(oChartProp.Element("BackSecondaryColor").Value)
        ChartArea.BackGradientStyle = oChartProp.Element("BackGradientStyle").Value
    End Sub

    Public Function ChartTitle(ByVal Title As String) As DataVisualization.Charting.Title
        Dim oChart = (From oP In mXMLDocument.Descendants("ChartTitle") Select oP).First
        Dim oSize As Integer = CInt(oChart.Element("Size").Value)
        ' Adding 2 turns on the Italic flag of FontStyle (Regular 0, Bold 1, Italic 2). A stored 0
        ' gives Italic and a stored 1 gives Bold and Italic.
        Dim oBold As FontStyle = CInt(oChart.Element("Bold").Value) + 2

        ' Alignment is stored as the integer value of ContentAlignment; for example 32 gives
        ' MiddleCenter.
        Return New Title() With {.Text = Title, .Font = New Font(oChart.Element("Font").Value, oSize, oBold), .Alignment = CInt(oChart.Element("Alignment").Value)}
    End Function

    Public Function RetrieveReference(ByVal menu As String) As References
        'The string menu can be either a combination of IDmenu IDmodel or simply IDmodel
        Dim oRef = (From oM In mXMLDocument.Descendants("References") Select oM)
        Dim oReferences As References = Nothing
        ' Children of all References elements are scanned, and the first whose ID matches
        ' case-insensitively wins. With no match the result is Nothing.
        For Each oLab As XElement In oRef.Nodes
            If oLab.@ID = menu Then
                oReferences = New References(oLab.@ID, oLab.@name, oLab.@url)
                Exit For
            End If
        Next
        Return oReferences
    End Function

    Private Function CountControls(ByVal key As String) As Integer
        Try
            With (From oM In oModel.Descendants(key) Select oM)
                ' Counts every child node of the key elements, not just elements, so comments in
                ' the XML raise the count. An exception, such as oModel being Nothing, gives 0.
                Return .Nodes.Count
            End With
        Catch ex As Exception
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Tries the raw fields, which have a trailing backslash only if a getter has already
    ''' normalised them or the file stored one. It then tries the PMPDocs setting plus "rtf\". If no
    ''' file is found, value is returned unchanged, so "a.rtf" comes back as "a.rtf".
    ''' </summary>
    Public Function ReturnPublication(ByVal value As String) As String
        If File.Exists(mFolder & value) Then
            Return mFolder & value
        End If
        If File.Exists(mAlternate & value) Then
            Return mAlternate & value
        End If
        If File.Exists(mRichText & value) Then
            Return mRichText & value
        End If

        Dim strPMPFolder As String = My.Settings.PMPDocs
        If File.Exists(strPMPFolder & "rtf\" & value) Then
            Return strPMPFolder & "rtf\" & value
        End If
        Return value
    End Function

    Public Function ReturnFolder() As String

        ' The existence checks use the raw fields, but the returned paths come from the getters,
        ' which end with a backslash. With neither folder present the result is Nothing.
        If Directory.Exists(mFolder) Then
            Return Folder
        Else
            If Directory.Exists(mAlternate) Then
                Return Alternate
            End If
        End If
        Return Nothing
    End Function
    Public Function DevelopMachine() As Boolean
        Dim flgAction As Boolean = False

        ' Both conditions are needed: the executable path must contain "\bin\" (case-sensitive,
        ' since Contains is ordinal) and the PMPDevelop setting must be on.
        If EXEPath.Contains("\bin\") Then
            If My.Settings.PMPDevelop Then
                flgAction = True
            End If
        End If

        Return flgAction
    End Function

    ''' <summary>
    ''' Searches Menu descendants of the Model elements matching group and class for a description
    ''' equal to value. It stores the first match's Id in mModelID and returns that Id converted to
    ''' Integer.
    ''' </summary>
    Public Function ChangeModel(ByVal value As String, Group As String, Optional menuClass As String = "none") As Integer
        Dim oModels = (From oM In mXMLDocument.Descendants("Model") Where oM.@group = Group And oM.@class = menuClass Select oM)
        Dim oResult = (From oP In oModels.Descendants("Menu") Where oP.@description = value Select oP)
        mModelID = oResult.@Id
        Return mModelID


    End Function


    Public Function ChangeModelType(ByVal value As String, ByVal modelname As String) As Integer
        Dim oResult = (From oP In mXMLDocument.Descendants("Model") Where oP.@class = value Select oP).FirstOrDefault
        Dim intModel As Integer = 0
        ' The Integer 0 is stored as the string "0", so when no description matches, ModelID is
        ' "0" and the result is 0. With no Model of that class, oResult is Nothing and the loop
        ' throws to the caller.
        ModelID = 0
        For Each mit As XElement In oResult.Nodes()
            If mit.Attribute("description").Value = modelname Then
                ModelID = mit.Attribute("Id").Value
                intModel = ModelID
                Exit For
            End If
        Next
        Return intModel
    End Function

#End Region
    ''' <summary>
    ''' "C:\Docs" becomes "C:\Docs\". A path that already ends in a backslash is returned unchanged.
    ''' </summary>
    Public Function ValidateFolder(ByVal folder As String) As String
        If Not folder.EndsWith("\") Then
            folder += "\"
        End If
        Return folder
    End Function


    ''' <summary>
    ''' xml("Key") reads the current document, so it sees edits made by UpdataConfiguration, which
    ''' the cached fields such as mmnuStatus do not. Only text that converts to 1 is True: "1" gives
    ''' True, "0" or "2" give False, and non-numeric text or a missing key throws.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Key As String) As Boolean
        Get
            Dim oNode = (From ls In mXMLDocument.Descendants("Configuration") Select ls).FirstOrDefault
            Return CInt(oNode.Element(Key).Value.ToString) = 1
        End Get
    End Property
End Class
