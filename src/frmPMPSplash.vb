' Shows a splash dialog whose rich-text content and button behaviour depend on the mode set before
' display. Text comparison is case-insensitive here, so the button caption checks below match "ok"
' or "OK" too. The folder prefix is read when the form is constructed, the mode chooses the file
' on Load, and both buttons share one handler. In first-time mode that handler walks a small state
' machine keyed on the close button's caption: it shows the guarantee text, then accepts (saving
' the choice) or declines (ending the application).
Option Compare Text

Public Class frmPMPSplash

    Private mFolder As String
    Private mDisplayMode As String
    Private mMode As frmPMPSplash.DisplayMode


    Public Sub New()

        ' Read before the designer runs so it is ready when Load builds file paths from it.
        mFolder = oXML.RichText

        ' This call is required by the designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.ApplicationVersion.Parent = Me.ApplicationLogo

    End Sub
#Region "Properties"

    Public Enum DisplayMode
        'Muestra el aviso de clausula de no responsabilidad de pmp
        firstime
        'Muestra bienvenida e información de pmp
        welcome
        'Shows presentation to scientist professional
        scientist
        guarantee
    End Enum

    Public Property PMPMode() As frmPMPSplash.DisplayMode
        Get
            Return Me.mMode
        End Get
        Set(ByVal Value As frmPMPSplash.DisplayMode)
            Me.mMode = Value
        End Set
    End Property
#End Region

#Region "Form Events"

    Private Sub frmPMPSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oVers As Version = System.Reflection.Assembly.GetEntryAssembly.GetName.Version
        ApplicationVersion.Text = "Version number: " & oVers.Major & "." & oVers.Minor

        Me.DisclaimerText.Visible = True

        ' With no Case Else, an unset mode is the enum's default, firstime, and loads flash1.rtf.
        Select Case Me.PMPMode
            Case DisplayMode.firstime
                Me.DisclaimerText.LoadFile(mFolder & "flash1.rtf")
            Case DisplayMode.welcome
                Me.DisclaimerText.LoadFile(mFolder & "flash1.rtf")
            Case DisplayMode.scientist
                Me.DisclaimerText.LoadFile(mFolder & "scientists.rtf")
            Case DisplayMode.guarantee
                Me.DisclaimerText.LoadFile(mFolder & "flash2.rtf")
        End Select
    End Sub


    Private Sub ProcessDisclaimer(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAccept.Click, cmdClose.Click
        Select Case Me.PMPMode
            Case DisplayMode.firstime


                If sender Is cmdAccept Then
                    ' Convert.ToInt32(True) stores 1.
                    oXML.UpdataConfiguration("Disclaimer", Convert.ToInt32(True))
                    Me.Close()
                    Exit Sub
                End If

                ' A second click after the caption changed ends the whole process at once.
                If Me.cmdClose.Text = "Decline" Then
                    End
                End If

                If Me.cmdClose.Text = "Ok" Then
                    Me.cmdClose.Text = "Decline"
                    Me.cmdClose.BackColor() = Color.Tomato
                    Me.cmdAccept.Visible = True
                    ' This path comes from ReturnPublication, not from the folder prefix used on
                    ' Load.
                    Me.DisclaimerText.LoadFile(oXML.ReturnPublication("flash2.rtf"))
                End If

            Case DisplayMode.welcome
                Me.Close()
                Exit Sub
            Case DisplayMode.scientist
                Me.Close()
                Exit Sub
            Case DisplayMode.guarantee
                Me.Close()
                Exit Sub
        End Select
    End Sub

#End Region

End Class
