' Stand-in for the SolidWorks API type ModelDocExtension: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class ModelDocExtension
        Friend ReadOnly Doc As ModelDoc2

        Friend Sub New(doc As ModelDoc2)
            Me.Doc = doc
        End Sub

        ''' <summary>
        ''' Selects the feature of that name (any type; Append keeps the earlier selection).
        ''' </summary>
        Public Function SelectByID2(Name As String, Type As String, X As Double, Y As Double, Z As Double, Append As Boolean, Mark As Integer, Callout As Object, SelectOption As Integer) As Boolean
            Dim f = Doc.FeatureElements.FirstOrDefault(Function(e) String.Equals(CStr(e.@name), Name, StringComparison.OrdinalIgnoreCase))
            If f Is Nothing Then Return False
            Return New Feature(Doc, f).Select2(Append, Mark)
        End Function

        ''' <summary>The properties of the named configuration; "" gives the file's.</summary>
        Public Function CustomPropertyManager(ConfigName As String) As CustomPropertyManager
            If String.IsNullOrEmpty(ConfigName) Then Return New CustomPropertyManager(Doc, Doc.Xml.Root)
            Dim conf = Doc.ConfigurationElement(ConfigName)
            Return If(conf Is Nothing, Nothing, New CustomPropertyManager(Doc, conf))
        End Function

        ''' <summary>
        ''' Deletes the selected features with their sub-features (and the properties they wrote).
        ''' </summary>
        Public Function DeleteSelection2(Options As Integer) As Boolean
            Dim features = Doc.Selection.OfType(Of Feature).ToList
            For Each f In features
                For Each p In Doc.Xml.Root.Descendants("property").Where(Function(e) CStr(e.@source) = f.Name).ToList
                    p.Remove()
                Next
                f.Element.Remove()
            Next
            Doc.Selection.Clear()
            Return features.Count > 0
        End Function

        ''' <summary>The stand-in keeps its results up to date as it changes the model.</summary>
        Public Function EditRebuildAll() As Boolean
            Return True
        End Function

        Public Function GetObjectId(Optional arg1 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDocExtension.GetObjectId")
        End Function
        ''' <summary>
        ''' Saves the document as Name. To its own document extension it writes the XML there and,
        ''' unless Options holds swSaveAsOptions_Copy (2), the document becomes that file and the
        ''' open assemblies' components of the old file refer to the new one. An assembly saved as
        ''' .SLDPRT gives a part holding its properties and the active configuration. An export
        ''' format gives a text file naming source document, active configuration and format. Errors:
        ''' 1 (swGenericSaveError) for a missing folder or a file another open document is,
        ''' 256 (swFileSaveAsInvalidFileExtension) for an extension it cannot write.
        ''' </summary>
        Public Function SaveAs(Name As String, Version As Integer, Options As Integer, ExportData As Object, ByRef Errors As Integer, ByRef Warnings As Integer) As Boolean
            Errors = 0 : Warnings = 0
            Dim target = IO.Path.GetFullPath(NativePath(Name))
            Dim full = WindowsPath(target)
            If Not IO.Directory.Exists(IO.Path.GetDirectoryName(target)) OrElse
                SldWorks.Running.GetDocuments.Any(Function(d) d IsNot Doc AndAlso String.Equals(CType(d, ModelDoc2).PathName, full, StringComparison.OrdinalIgnoreCase)) Then
                Errors = 1
                Return False
            End If
            Dim ext = IO.Path.GetExtension(target).ToLowerInvariant
            Dim ownExt = {".sldprt", ".sldasm", ".slddrw"}(Doc.GetType - 1)
            If ext = ownExt Then
                Doc.Xml.Save(target)
                If (Options And swSaveAsOptions_e.swSaveAsOptions_Copy) = 0 Then
                    Dim oldPath = Doc.PathName
                    Doc.PathName = full
                    For Each assembly In SldWorks.Running.GetDocuments.OfType(Of AssemblyDoc)
                        assembly.ReplaceComponentFile(oldPath, full)
                    Next
                End If
                Return True
            End If
            If ext = ".sldprt" AndAlso TypeOf Doc Is AssemblyDoc Then
                Dim part As New XDocument(Doc.Xml)
                part.Root.SetAttributeValue("type", "part")
                part.Root.Elements("component").Remove()
                part.Root.Elements("configuration").Where(Function(c) CStr(c.Attribute("active")) <> "1").Remove()
                part.Save(target)
                Return True
            End If
            Dim format = ExportFormat(ext, TryCast(ExportData, IExportPdfData))
            If format Is Nothing Then
                Errors = 256
                Return False
            End If
            File.WriteAllText(target, "Exported by the stand-in SolidWorks" & vbLf & "Source: " & Doc.PathName & vbLf &
                              "Configuration: " & CStr(Doc.ActiveConfigurationElement?.@name) & vbLf & "Format: " & format & vbLf)
            Return True
        End Function

        ''' <summary>The export format of a file extension, Nothing for one SolidWorks does not
        ''' export to; STEP takes its protocol from user preference 75 (swStepAP).</summary>
        Friend Shared Function ExportFormat(ext As String, Optional pdfData As IExportPdfData = Nothing) As String
            Select Case ext
                Case ".igs", ".iges" : Return "IGES"
                Case ".step", ".stp" : Return "STEP AP" & SldWorks.Running.GetUserPreferenceIntegerValue(75)
                Case ".x_t" : Return "Parasolid text (X_T)"
                Case ".x_b" : Return "Parasolid binary (X_B)"
                Case ".sat" : Return "ACIS (SAT)"
                Case ".stl" : Return "STL"
                Case ".eprt", ".easm", ".edrw" : Return "eDrawings"
                Case ".pdf" : Return If(pdfData IsNot Nothing AndAlso CBool(pdfData.ExportAs3D), "3D PDF", "PDF")
                Case ".dxf" : Return "DXF"
                Case ".dwg" : Return "DWG"
                Case ".tif", ".tiff" : Return "TIFF"
                Case ".jpg", ".jpeg" : Return "JPEG"
                Case ".png" : Return "PNG"
                Case ".psd" : Return "PSD"
            End Select
            Return Nothing
        End Function

        ''' <summary>The document's toolbox flag, the root attribute toolbox (swToolboxPartType_e:
        ''' 0 none, 1 standard toolbox part, 2 copied toolbox part); missing means 0.</summary>
        Public Property ToolboxPartType As Integer
            Get
                Return CInt(If(CStr(Doc.Xml.Root.Attribute("toolbox")), "0"))
            End Get
            Set(value As Integer)
                Doc.Xml.Root.SetAttributeValue("toolbox", If(value = 0, Nothing, CObj(value)))
            End Set
        End Property
        Public Function GetPrintSpecification() As Object
            Throw New NotImplementedException("ModelDocExtension.GetPrintSpecification")
        End Function
        Public Property UsePageSetup As Object
        Public Function PrintOut3(Optional arg1 As Object = Nothing, Optional arg2 As Object = Nothing, Optional arg3 As Object = Nothing, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing, Optional arg6 As Object = Nothing) As Object
            Throw New NotImplementedException("ModelDocExtension.PrintOut3")
        End Function
        ''' <summary>
        ''' The document's integer preference (ModelDoc2.Preference); without one, the default of a
        ''' new metric document: mm, grams, else 0.
        ''' </summary>
        Public Function GetUserPreferenceInteger(preference As Integer, Optional preferenceOption As Integer = 0) As Integer
            Dim stored = Doc.Preference(GetType(swUserPreferenceIntegerValue_e), preference)
            If stored IsNot Nothing Then Return CInt(stored)
            Select Case preference
                Case swUserPreferenceIntegerValue_e.swUnitsMassPropMass : Return 2
                Case Else : Return 0
            End Select
        End Function
    End Class
End Namespace
