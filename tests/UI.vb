Imports System.IO
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts PMP.exe inside the test process as a user's start does (My.Application makes PMPMain,
''' its Load runs, the first-run disclaimer is accepted with Ok and Accept), on one UI thread
''' with a message loop. Tests run one at a time against that one program.
''' UI.Run(Sub() ...) runs code on the UI thread; UI.Main is the main window; UI.WhenShown(Of T)
''' answers the next modal dialog of type T; UI.Messages gathers the text of every message box,
''' which is closed at once.
''' The test host, not PMP.exe, is this process's executable, so a fresh PMP.xml is laid where
''' the program looks next (its base directory) and the document folders that the program
''' derives from its executable are pointed at the test output.
''' </summary>
Public Module UI

    Private mInvoker As Control
    Private ReadOnly mWaiting As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Public ReadOnly Messages As New List(Of String)
    Public DisclaimerAccepted As Boolean
    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c) & "/"

    Sub New()
        ' The program joins the base directory and the file name with no separator between them.
        File.Copy(Folder & "PMP.pristine.xml", AppDomain.CurrentDomain.BaseDirectory & "PMP.xml", True)
        ' The runtime may have made the configuration already, from the file a previous run left.
        PMP.oXML = New PMP.XMLClass
        Dim oFields = GetType(PMP.XMLClass).GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each sField In {"mFolder", "mAlternate", "mRichText"}
            oFields.First(Function(f) f.Name = sField).SetValue(PMP.oXML, Folder & If(sField = "mRichText", "RTF\", ""))
        Next

        WhenShown(Of PMP.frmPMPSplash)(Sub(f)
                                           Click(f, "cmdClose")
                                           Click(f, "cmdAccept")
                                           DisclaimerAccepted = True
                                       End Sub)
        ' The loop thread must not touch this module's fields while this constructor runs.
        Dim ready As New ManualResetEvent(False)
        Dim oInvoker As Control = Nothing
        Dim oThread As New Thread(Sub()
                                      oInvoker = New Control()
                                      oInvoker.CreateControl()
                                      Dim h = oInvoker.Handle
                                      Dim oWatch As New System.Windows.Forms.Timer With {.Interval = 50}
                                      AddHandler oWatch.Tick, AddressOf Watch
                                      oWatch.Start()
                                      ready.Set()
                                      AppDomain.CurrentDomain.ExecuteAssembly(GetType(PMP.PMPMain).Assembly.Location)
                                  End Sub)
        oThread.SetApartmentState(ApartmentState.STA)
        oThread.IsBackground = True
        oThread.Start()
        ready.WaitOne()
        mInvoker = oInvoker
        ' The test domain is unloaded at the end of the run; a thread still in the program's message
        ' loop could hold that up, so the program is ended first.
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub(s, e)
                                                             oInvoker.BeginInvoke(New MethodInvoker(AddressOf Application.Exit))
                                                             oThread.Join(5000)
                                                         End Sub
    End Sub

    Public Sub Run(ByVal action As Action)
        Dim failure As Exception = Nothing
        mInvoker.Invoke(New MethodInvoker(Sub()
                                              Try
                                                  action()
                                              Catch ex As Exception
                                                  failure = ex
                                              End Try
                                          End Sub))
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Public Function Run(Of T)(ByVal func As Func(Of T)) As T
        Dim result As T
        Run(Sub() result = func())
        Return result
    End Function

    ''' <summary>Lets the message loop handle what is queued (paint, layout, timers).</summary>
    Public Sub Pump()
        Run(Sub() Application.DoEvents())
    End Sub

    Public ReadOnly Property Main As PMP.PMPMain
        Get
            For i = 1 To 400
                Dim oMain = Run(Function() Application.OpenForms.OfType(Of PMP.PMPMain).FirstOrDefault)
                ' Load has ended once it has written the version, after the disclaimer.
                If oMain IsNot Nothing AndAlso Run(Function() oMain.Visible AndAlso oMain.ApplicationVersion.Text.StartsWith("Version") AndAlso Not Application.OpenForms.Cast(Of Form).Any(Function(f) f.Modal)) Then Return oMain
                Thread.Sleep(50)
            Next
            Throw New TimeoutException("PMPMain did not start")
        End Get
    End Property

    ''' <summary>Answers the next dialog of type T with the handler, on the UI thread.</summary>
    Public Sub WhenShown(Of T As Form)(ByVal handler As Action(Of T))
        SyncLock mWaiting
            mWaiting.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) handler(CType(f, T))))
        End SyncLock
    End Sub

    Public Sub Click(ByVal oForm As Form, ByVal name As String)
        CType(oForm.Controls.Find(name, True).First, Button).PerformClick()
    End Sub

    Private Sub Watch(ByVal sender As Object, ByVal e As EventArgs)
        For Each oForm As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not oForm.Visible OrElse Not oForm.Modal Then Continue For
            Dim sType = oForm.GetType.Name
            If sType.Contains("MessageBox") OrElse sType.Contains("ThreadException") Then
                Dim fText = oForm.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                SyncLock Messages
                    Messages.Add(If(fText IsNot Nothing, CStr(fText.GetValue(oForm)), sType & ": " & oForm.Text))
                End SyncLock
                oForm.Close()
                Continue For
            End If
            Dim handler As Action(Of Form) = Nothing
            SyncLock mWaiting
                Dim i = mWaiting.FindIndex(Function(w) w.Key.IsInstanceOfType(oForm))
                If i >= 0 Then handler = mWaiting(i).Value : mWaiting.RemoveAt(i)
            End SyncLock
            If handler IsNot Nothing Then handler(oForm)
        Next
    End Sub

End Module

