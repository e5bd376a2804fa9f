Imports System.Reflection

' The program keeps the running SolidWorks and the active document in shared fields, so tests
' that start it must not run at the same time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Part menu, tools I: PartSaveAs with PropList, PartDestroy, PartIsFastener, DeletePartColors
''' and CAMPart, each through its form on a copy of the sample part.
''' </summary>
Public Class PartToolsTests

    ''' <summary>
    ''' Shows a new form T modally as the menu does; once it is shown, acts on it and closes it
    ''' quietly. Message boxes are answered with the button named answer (else their first) and
    ''' their texts returned; other forms that show go to the handler other.
    ''' </summary>
    Private Shared Function Drive(Of T As {Form, New})(act As Action(Of T), Optional answer As String = "", Optional other As Action(Of Form) = Nothing) As List(Of String)
        Dim form As New T
        Dim messages As New List(Of String)
        Dim shown = False
        AddHandler form.Shown, Sub() shown = True
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                If Not shown Then Return
                timer.Stop()
                act(form)
                If Not form.IsDisposed Then CloseQuietly(form)
            End Sub
        timer.Start()
        DriveModal(Sub() form.ShowDialog(),
            Sub(f)
                If f.GetType.Name = "MessageBoxForm" Then
                    messages.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                    Dim buttons = f.Controls.OfType(Of Button).ToList
                    Dim button = If(buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = answer), buttons.First)
                    button.PerformClick()
                ElseIf other IsNot Nothing AndAlso f IsNot form AndAlso Not TypeOf f Is frmWait Then
                    other(f)
                End If
            End Sub)
        Return messages
    End Function

    Private Shared Function Props(doc As ModelDoc2, config As String) As CustomPropertyManager
        Return doc.GetConfigurationByName(config).CustomPropertyManager
    End Function

    <Fact>
    Sub IsFastenerIsSetOnTheTickedConfigurationsAndRemovedFromTheOthers()
        Dim doc = StartOn("Bracket.SLDPRT")
        Props(doc, "Long").Add3("IsFastener", 30, "1", 1)
        Dim shown As Boolean()
        Drive(Of frmPartIsFastener)(
            Sub(f)
                shown = f.lstKonfigurationen.Items.Cast(Of ListViewItem).Select(Function(i) i.Checked).ToArray
                f.btnKeine.PerformClick()
                f.lstKonfigurationen.Items(0).Checked = True
                f.btnÜbernehmen.PerformClick()
            End Sub)
        Assert.Equal({False, True}, shown)
        Assert.Equal("1", Props(doc, "Default").Get("IsFastener"))
        Assert.Equal(1, Props(doc, "Long").Delete2("IsFastener"))
    End Sub

End Class
