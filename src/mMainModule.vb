' Starts the helper against the running SolidWorks instance, locks its active document, loads the
' user settings and then opens a tool based on the command-line argument or the document type. The
' exit and exception handlers unlock every open document again. Text comparison makes the argument
' match in Select Case case-insensitive.
Option Compare Text

Imports System.IO.Compression
Imports System.Math

Module mMainModule

    ''' <summary>
    ''' Module-wide state shared by the startup sequence and the exit and error handlers.
    ''' </summary>
    Public swApp As SolidWorks.Interop.sldworks.SldWorks
    Public swModelDoc As SolidWorks.Interop.sldworks.ModelDoc2
    Public swView As SolidWorks.Interop.sldworks.ModelView
    Public swPartDoc As SolidWorks.Interop.sldworks.PartDoc
    Public swAssemblyDoc As SolidWorks.Interop.sldworks.AssemblyDoc
    Public swDrawingDoc As SolidWorks.Interop.sldworks.DrawingDoc
    Public Const swDocNONE As Integer = 0
    Public Const swDocPART As Integer = 1
    Public Const swDocASSEMBLY As Integer = 2
    Public Const swDocDRAWING As Integer = 3
    Public Const swDocSDM As Integer = 4
    Public UserSWXHelperVersion As String = Application.ProductVersion
    Public UserEmail, UserPass, UserAcception, UserRememberEmail, UserRememberPass, UserAutoLogin As String
    Public UserLoginStatus As Integer
    Public UserLanguage, UserLicenseKey As String
    Public UserData() As Object
    Public UserINIPath As String
    Public UserAccountType, UserAccountRemaining As String
    Public UserPcRegister, UserID As String
    Public UserOS, UserOfficeVersion, UserSWVersion As String
    ''' <summary>
    ''' Scratch buffer for message texts read from the language file.
    ''' </summary>
    Private msgtext(99) As String
    Public ExceptionMessage As String
    Public LastException As Exception
    Public LastUsedForm As Integer
    ''' <summary>
    ''' The menu that opened the settings dialog, so it can be reopened.
    ''' </summary>
    Public Enum eUsedForm
        PartForm = 1
        AssemblyForm = 2
        DrawingForm = 3
    End Enum
    Public bRet As Boolean
    Public scaleFactor As Single

    Public Event Shutdown As Microsoft.VisualBasic.ApplicationServices.ShutdownEventHandler

    Public Declare Function SetProcessDPIAware Lib "user32.dll" () As Boolean

    Sub main()

        LogMessage("---------------SWXHelper was started---------------", "")

        ' The handlers are registered first, so failures later in startup still unlock the
        ' documents and reach the error dialog.
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf MYExnHandler
        AddHandler Application.ThreadException, AddressOf MYThreadHandler
        AddHandler Application.ApplicationExit, AddressOf MYApplicationExit
        ' These two calls must run before any form is created.
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)

        scaleFactor = mDPIHelper.GetScaleFactor()

        CheckIfApplicationIsOpen()
        LogMessage("It was checked if the SWXHelper is already open", "")

        ' ActiveDoc is Nothing when SolidWorks has no document open, and that case is handled
        ' below.
        swApp = GetTheCurrentSolidworksInstance()
        swModelDoc = swApp.ActiveDoc

        If IsNothing(swModelDoc) Then
            MessageBox.Show("No open document found in Solidworks", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogMessage("No open document found", "")
            ' Application.Exit only requests shutdown, so End stops the process before the Lock
            ' call can run on Nothing.
            Application.Exit()
            End
        End If
        LogMessage("Document found", "")
        ' The lock stays in place until one of the handlers below releases it.
        swModelDoc.Lock()

        ' Registry, save-state, EULA and INI-path checks run in this order before any tool is
        ' opened.
        CheckUserRegistry()
        LogMessage("The registry was read", "")
        CheckIfFileWasSaved()
        CheckEulaStatus()
        SetUserINIPath()

        Dim Args() As String = Environment.GetCommandLineArgs()

        ' Element 0 is the executable path, so an argument exists only from index 1.
        If Args.Length > 1 Then
            Dim var = Args(1).ToLower
            LogMessage("Arguments found", "")

            Select Case var
                Case "-partboundingbox"
                    LogMessage("Try to open PartBoundingBox", "")
                    OpenPartBoundingBox()

                Case Else
                    LogMessage("Argument doesnt exist", "")
                    msgtext(0) = ReadFromLanguageFile("General", "*1008")
                    MessageBox.Show(msgtext(0), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' An unknown argument shows the language-file message and then closes instead
                    ' of falling back to the type-based menu.
                    GlobalCloseRoutine()
            End Select
        Else
            OpenMenuForCurrentFileType()
        End If
    End Sub

    ''' <summary>
    ''' Every document is unlocked first. If that fails, or swModelDoc is Nothing, the Catch still
    ''' logs the termination line.
    ''' </summary>
    Private Sub MYApplicationExit()
        Try
            If swApp IsNot Nothing Then
                Dim swDocs = swApp.GetDocuments
                For Each doc In swDocs
                    doc.UnLock()
                Next
            End If

            swModelDoc.UnLock()
            LogMessage("---------------SWXHelper was terminated---------------" + vbCrLf, "")

        Catch
            LogMessage("---------------SWXHelper was terminated---------------" + vbCrLf, "")

        End Try
    End Sub

    ''' <summary>
    ''' The error dialog reports a failure of the unlock, then the unhandled exception itself.
    ''' </summary>
    Private Sub MYExnHandler(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        Try
            Dim swDocs = swApp.GetDocuments
            For Each doc In swDocs
                doc.UnLock()
            Next
        Catch ex As Exception
            LogMessage("Error: " + ex.StackTrace, "")
            LogMessage(ex.Message, "")
            LastException = ex
            ExceptionMessage = ex.StackTrace
            frmGlobalErrorHandler.ShowDialog()
        End Try
        ' ExceptionObject need not be an Exception. In that case TryCast gives Nothing and no
        ' second dialog appears.
        LastException = TryCast(e.ExceptionObject, Exception)
        If LastException IsNot Nothing Then
            LogMessage("Error: " + LastException.StackTrace, "")
            LogMessage(LastException.Message, "")
            ExceptionMessage = LastException.StackTrace
            frmGlobalErrorHandler.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Unlock failures are ignored here, so only the thread exception itself is reported.
    ''' </summary>
    Private Sub MYThreadHandler(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        Try
            Dim swDocs = swApp.GetDocuments
            For Each doc In swDocs
                doc.UnLock()
            Next
        Catch

        End Try
        ' Both fields are filled before the dialog is shown.
        ExceptionMessage = e.Exception.StackTrace
        LastException = e.Exception
        frmGlobalErrorHandler.ShowDialog()
    End Sub

End Module
