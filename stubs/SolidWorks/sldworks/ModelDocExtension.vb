' Stand-in for the SolidWorks API type ModelDocExtension: only the members SWXHelper calls (see README.md).
Namespace SolidWorks.Interop.sldworks
    Public Class ModelDocExtension
        Friend ReadOnly Doc As ModelDoc2

        Friend Sub New(doc As ModelDoc2)
            Me.Doc = doc
        End Sub

        ''' <summary>The export format named by a file extension, or Nothing.</summary>
        Friend Shared Function ExportFormat(ext As String) As String
            Select Case ext
                Case "STEP", "STP" : Return "STEP"
                Case "IGS", "IGES" : Return "IGES"
                Case "X_T" : Return "Parasolid text"
                Case "X_B" : Return "Parasolid binary"
                Case "SAT" : Return "ACIS"
                Case "STL" : Return "STL"
                Case "EPRT", "EASM", "EDRW" : Return "eDrawings"
                Case "PDF" : Return "PDF"
                Case "DXF" : Return "DXF"
                Case "DWG" : Return "DWG"
                Case "TIF" : Return "TIF"
                Case "JPG" : Return "JPG"
                Case "PNG" : Return "PNG"
                Case "PSD" : Return "PSD"
            End Select
            Return Nothing
        End Function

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
        ''' Saves the document to Name: to a document extension the XML (and, unless Options holds
        ''' swSaveAsOptions_Copy (2), the document takes the new path); to an export format a small
        ''' text file naming source, configuration and format. Errors is 1 (and the result False)
        ''' when the folder does not exist or the format is unknown.
        ''' </summary>
        Public Function SaveAs(Name As String, Version As Integer, Options As Integer, ExportData As Object, ByRef Errors As Integer, ByRef Warnings As Integer) As Boolean
            Warnings = 0
            Dim target = NativePath(Name)
            Dim ext = IO.Path.GetExtension(target).TrimStart("."c).ToUpperInvariant
            Dim format = ExportFormat(ext)
            If Not Directory.Exists(IO.Path.GetDirectoryName(IO.Path.GetFullPath(target))) OrElse (format Is Nothing AndAlso Not {"SLDPRT", "SLDASM", "SLDDRW"}.Contains(ext)) Then
                Errors = 1
                Return False
            End If
            If format Is Nothing Then
                Doc.Xml.Save(target)
                If (Options And 2) = 0 Then Doc.PathName = WindowsPath(IO.Path.GetFullPath(target))
            Else
                File.WriteAllText(target, "Exported by the stand-in SolidWorks" & vbLf & "Source: " & Doc.PathName & vbLf &
                                  "Configuration: " & CStr(Doc.ActiveConfigurationElement?.@name) & vbLf & "Format: " & format & vbLf)
            End If
            Errors = 0
            Return True
        End Function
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
