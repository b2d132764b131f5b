' Opens the form chosen from a menu profile as a child window of the main MDI window. The
' constructor stores the main window and turns on its print-form menu item. LoadForm reads the
' shared profile in Globals.oXML.FormProfile, creates the form class it names, titles the form
' through GetFormTitle and shows it. Any failure is reported in a message box and is not passed to
' the caller.
Imports System.Text


Public Class FormSwitchboard

    Private mMIDI As System.Windows.Forms.Form
    ''' <summary>
    ''' Declared as Object so that FormConfig, FormTips and the other members set on the new form
    ''' are resolved by late binding at run time.
    ''' </summary>
    Private oControl As Object = Nothing

    Public Sub New()


    End Sub

    ''' <summary>
    ''' The MDI parent used by LoadForm and GetFormTitle is set only here; the parameterless
    ''' constructor leaves it unset.
    ''' </summary>
    Public Sub New(ByVal oMIDI As System.Windows.Forms.Form)

        mMIDI = CType(oMIDI, PMPMain)

        If Not CType(oMIDI, PMPMain).mnuPrintForm.Enabled Then CType(oMIDI, PMPMain).mnuPrintForm.Enabled = True

    End Sub

    Public Sub LoadForm()

        Dim sb As New StringBuilder

        Try

            If Globals.oXML.FormProfile IsNot Nothing Then
                If Globals.oXML.FormProfile.MenuOption.Active = 0 Then
                    sb.AppendLine("PMP Model selected " & Globals.oXML.FormProfile.Formbase & " has been deactivated.")
                    MessageBox.Show(sb.ToString, Globals.ErrorCaption)
                Else
                    ' The class name is looked up in the PMP namespace, ignoring case; a name with
                    ' no matching class throws, and the Catch below reports it.
                    Dim oform As Type = Type.GetType("PMP." & Globals.oXML.FormProfile.Formbase, True, True)
                    oControl = CType(Activator.CreateInstance(oform), System.Windows.Forms.Form)
                    oControl.text = GetFormTitle()
                    oControl.MdiParent = mMIDI
                    oControl.FormConfig = Globals.oXML.FormProfile
                    oControl.FormTips
                    oControl.show

                End If

            End If


        Catch ex As Exception

            sb.AppendLine("An error occurred while loading form " & Globals.oXML.FormProfile.Formbase)
            sb.AppendLine("Selected from " & Globals.oXML.FormProfile.MenuOption.Name)
            sb.AppendLine()
            sb.AppendLine("Error description: " & ex.Message)
            MessageBox.Show(sb.ToString, Globals.ErrorCaption)
        End Try

    End Sub

    Private Function GetFormTitle() As String

        Dim sTitle As String = Globals.oXML.FormProfile.MenuOption.Title

        Dim iCount As Integer = 0

        ' Every child whose title contains the menu title is counted, so with "Growth" and "Growth
        ' - 1" already open the new form is titled "Growth - 2".
        For Each oForm As Object In mMIDI.MdiChildren
            If oForm.text.ToString.Contains(sTitle) Then iCount += 1
        Next

        If iCount > 0 Then sTitle = sTitle & " - " & iCount

        Return sTitle

    End Function

End Class
