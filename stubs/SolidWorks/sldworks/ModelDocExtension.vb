' Stand-in for the SolidWorks API type ModelDocExtension: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class ModelDocExtension
        Friend ReadOnly Model As ModelDoc2

        Friend Sub New(model As ModelDoc2)
            Me.Model = model
        End Sub

        ''' <summary>The file properties for "", else those of the named configuration (Nothing
        ''' when there is no such configuration).</summary>
        Public Function CustomPropertyManager(ConfigName As String) As CustomPropertyManager
            If ConfigName = "" Then Return New CustomPropertyManager(Model.Xml.Root, Model)
            Dim element = Model.FindConfiguration(ConfigName)
            Return If(element Is Nothing, Nothing, New CustomPropertyManager(element, Model))
        End Function

        ''' <summary>
        ''' Deletes the selected features with their sub-features (so absorbed sketches and
        ''' children go with them, whatever the swDeleteSelectionOptions_e), the bodies named after
        ''' one of them, their dimensions ("D1@Sketch1" belongs to Sketch1) and the equations
        ''' that name one of those dimensions.
        ''' </summary>
        Public Function DeleteSelection2(DeleteOptions As Integer) As Boolean
            Dim features = Model.Selection.OfType(Of Feature).Where(Function(f) f.Model Is Model).ToList
            If features.Count = 0 Then Return False
            For Each f In features
                Dim names = f.Element.DescendantsAndSelf("feature").Select(Function(e) CStr(e.Attribute("name"))).ToList
                Model.Xml.Root.Elements("body").Where(Function(b) names.Contains(CStr(b.Attribute("name")))).Remove()
                Dim dimensions = Model.Xml.Root.Elements("dimension").Where(Function(d) names.Contains(CStr(d.Attribute("name")).Split("@"c).Last)).ToList
                Model.Xml.Root.Elements("equation").Where(Function(q) dimensions.Any(Function(d) q.Value.Contains("""" & CStr(d.Attribute("name")) & """"))).Remove()
                dimensions.Remove()
                f.Element.Remove()
            Next
            Model.Selection.Clear()
            Return True
        End Function
        Public Function GetObjectId(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDocExtension.GetObjectId")
        End Function
        ''' <summary>Saves the document as ModelDoc2.SaveAs3 does; ExportData tells a 3D PDF.
        ''' Errors is swFileSaveError_e: 0, or 1 (generic error) when nothing was written.</summary>
        Public Function SaveAs(Name As String, Version As Integer, Options As Integer, ExportData As Object, ByRef Errors As Integer, ByRef Warnings As Integer) As Boolean
            Dim saved = Model.SaveTo(Name, (Options And swSaveAsOptions_e.swSaveAsOptions_Copy) <> 0, ExportData)
            Errors = If(saved, 0, 1)
            Warnings = 0
            Return saved
        End Function
        Public Function GetPrintSpecification() As Object
            Throw New NotImplementedException("ModelDocExtension.GetPrintSpecification")
        End Function
        Public Property UsePageSetup As Object
        Public Function PrintOut3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing, Optional arg6 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDocExtension.PrintOut3")
        End Function
        Public Function GetUserPreferenceInteger(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDocExtension.GetUserPreferenceInteger")
        End Function
    End Class
End Namespace
