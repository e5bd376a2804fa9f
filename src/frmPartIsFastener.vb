Option Compare Text

Imports SolidWorks.Interop.swconst
Imports SolidWorks.Interop.sldworks


Public Class frmPartIsFastener

    Dim swModel As ModelDoc2
    Dim vConfNameArr As Object
    Dim sConfigName As String
    Dim nStart As Single
    ''' <summary>
    ''' i is a form field shared by every loop here.
    ''' </summary>
    Dim i As Integer, j As Long
    Dim bShowConfig As Boolean
    Dim bRet As Boolean
    Dim config As Configuration
    Dim cusPropMgr As CustomPropertyManager
    Dim vPropNames As Object
    Dim vPropTypes As Object
    Dim vPropValues As Object
    Dim resolved As Object
    Dim linkProp As Object
    Dim nNbrProps, custPropType As Long
    Dim bIsFastener As Boolean

    Dim swPart As ModelDoc2

    Private Sub btnÜbernehmen_Click(sender As Object, e As EventArgs) Handles btnÜbernehmen.Click

        'Userform unsichtbar machen
        Me.Hide()
        '========
        IsFastenerSetzen()
        ' Reloads the list so checks and status show what was actually written.
        Initialisieren()
        'Userform sichtbar machen
        Me.Show()
        '========
    End Sub

    Private Sub SetFormLanguage()
        btnAlle.Text = ReadFromLanguageFile(Name, "*2800")
        btnKeine.Text = ReadFromLanguageFile(Name, "*2801")
        btnÜbernehmen.Text = ReadFromLanguageFile(Name, "*2802")
        cmdEnd.Text = ReadFromLanguageFile(Name, "*2803")
        lstKonfigurationen.Columns(0).Text = ReadFromLanguageFile(Name, "*2804")
        lstKonfigurationen.Columns(1).Text = ReadFromLanguageFile(Name, "*2805")
        btnBackToMenu.Text = ReadFromLanguageFile(Name, "*2806")
    End Sub

    Private Sub frmPartIsFastener_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Background thread, so it does not keep the process alive after the forms close.
        Dim analyticThread As New Threading.Thread(Sub(a0) AnalyticDataSender(CStr(a0)))
        analyticThread.IsBackground = True
        analyticThread.Start(Name)

        SetFormLanguage()

        'frmWait einblenden
        Dim waitform As New frmWait
        waitform.Show()
        '========

        Initialisieren()

        'frmWait wieder ausblenden
        waitform.Close()
        '========
    End Sub

    Private Sub IsFastenerSetzen()

        'frmWait einblenden
        Dim waitform As New frmWait
        waitform.Show()
        '========

        swModel = swApp.ActiveDoc

        vConfNameArr = swModel.GetConfigurationNames

        For i = 0 To UBound(vConfNameArr)
            sConfigName = vConfNameArr(i)
            config = swModel.GetConfigurationByName(sConfigName)

            cusPropMgr = config.CustomPropertyManager
            nNbrProps = cusPropMgr.Count
            cusPropMgr.GetAll3(vPropNames, vPropTypes, vPropValues, resolved, linkProp)

            bIsFastener = False
            ' With no properties the range 0 to -1 skips the loop, so the GetAll3 arrays are never
            ' read.
            For j = 0 To nNbrProps - 1
                ' Matches the name in any casing; Set2 and Delete2 then use the name as stored.
                If LCase(vPropNames(j)) = "isfastener" Then
                    bIsFastener = True

                    ' The row index stands for the configuration index; this holds because
                    ' Initialisieren fills the list from the same GetConfigurationNames order.
                    If lstKonfigurationen.Items(i).Checked = True Then
                        cusPropMgr.Set2(vPropNames(j), "1")
                    Else
                        ' Clearing a row removes the property instead of storing another value.
                        cusPropMgr.Delete2(vPropNames(j))
                    End If

                End If
            Next j

            ' Add3 runs only when no IsFastener property exists yet and the row is checked.
            If Not bIsFastener = True And lstKonfigurationen.Items(i).Checked = True Then
                cusPropMgr.Add3("IsFastener", swCustomInfoType_e.swCustomInfoText, "1", swCustomPropertyAddOption_e.swCustomPropertyDeleteAndAdd)
            End If
        Next i

        'frmWait wieder ausblenden
        waitform.Close()
        '========

    End Sub
    Private Sub UserForm_Initialize()
        Initialisieren()
    End Sub
    Private Sub Initialisieren()

        swModel = swApp.ActiveDoc
        vConfNameArr = swModel.GetConfigurationNames

        ' Rows are rebuilt from scratch so row i again matches configuration i.
        lstKonfigurationen.Items.Clear()

        lstKonfigurationen.BeginUpdate()

        For i = 0 To UBound(vConfNameArr)

            sConfigName = vConfNameArr(i)
            lstKonfigurationen.Items.Add(sConfigName)

            config = swModel.GetConfigurationByName(sConfigName)

            cusPropMgr = config.CustomPropertyManager
            nNbrProps = cusPropMgr.Count
            cusPropMgr.GetAll3(vPropNames, vPropTypes, vPropValues, resolved, linkProp)

            Dim bIsFastener As Boolean = False

            For j As Integer = 0 To nNbrProps - 1
                ' Only a value of "1" counts as fastener; a property with any other value shows
                ' "-" unchecked, so applying then deletes it.
                If LCase(vPropNames(j)) = "isfastener" And vPropValues(j) = "1" Then
                    bIsFastener = True
                    Exit For
                End If
            Next j

            If bIsFastener = True Then
                With lstKonfigurationen
                    .Items(i).SubItems.Add("IsFastener")
                    .Items(i).Checked = True
                End With
            Else
                lstKonfigurationen.Items(i).SubItems.Add("-")
            End If

        Next i
        lstKonfigurationen.EndUpdate()

    End Sub

    Private Sub btnAlle_Click(sender As Object, e As EventArgs) Handles btnAlle.Click
        For i = 0 To lstKonfigurationen.Items.Count - 1
            lstKonfigurationen.Items(i).Checked = True
        Next i
    End Sub

    Private Sub btnKeine_Click(sender As Object, e As EventArgs) Handles btnKeine.Click
        For i = 0 To lstKonfigurationen.Items.Count - 1
            lstKonfigurationen.Items(i).Checked = False
        Next i
    End Sub

    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click

        'Userform unsichtbar machen
        Me.Hide()
        '========

        GlobalCloseRoutine()
    End Sub

    Private Sub btnBackToMenu_Click(sender As Object, e As EventArgs) Handles btnBackToMenu.Click
        Me.Hide()
        Dim partform As New frmPart
        partform.ShowDialog()
        ' Runs only after the frmPart dialog has closed.
        Me.Dispose()
    End Sub

    Private Sub frmPartIsFastener_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' cmdEnd calls GlobalCloseRoutine itself; this covers the window's close box.
        If e.CloseReason = CloseReason.UserClosing Then
            GlobalCloseRoutine()
        End If
    End Sub
End Class
