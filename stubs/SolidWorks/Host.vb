' Stand-in SolidWorks host: how this stand-in keeps its documents. It is no CAD kernel: a
' document is a text file with the usual extension (.SLDPRT, .SLDASM, .SLDDRW) holding this
' plain XML, and the API calls read and change it in memory; Save* write it back.
'
'   <document type="part|assembly|drawing">
'     <property name="Material" type="30" value="Steel"/>         file custom properties
'     <configuration name="Default" active="1">                   (type: swCustomInfoType_e)
'       <property name="Cost" type="30" value="$PRP:&quot;Material&quot;"/>
'     </configuration>
'     ...
'   </document>
'
' The elements below <document> grow with the callers: each member that reads the model says at
' its place which elements and attributes it uses.
'   <sheet name= paper= scale="1 2" active="1" [width= height=]>   drawing sheet (Sheet.vb)
'     <format name="A4 - Landscape">notes</format>                 its sheet format (Sheet.vb)
'     <view name= type= model= configuration= scale= outline=>     drawing view (View.vb)
'   <note name= text= x= y= color= font= height= ...>             note under its sheet, format or view (Note.vb)
'   <feature name= type="BomFeat">                                 a drawing's BOM feature (Feature.vb)
Imports System.Xml.Linq

Namespace SolidWorks.Interop.sldworks
    Friend Module Host

        ''' <summary>
        ''' The stand-in reports Windows-style paths, as the callers cut them at "\".
        ''' </summary>
        Friend Function WindowsPath(path As String) As String
            Return path.Replace("/"c, "\"c)
        End Function

        Friend Function NativePath(path As String) As String
            Return path.Replace("\"c, "/"c)
        End Function

        ''' <summary>
        ''' Reads a document file and makes the document object of its type.
        ''' </summary>
        Friend Function LoadDocument(path As String) As ModelDoc2
            Dim xml = XDocument.Load(NativePath(path))
            Dim doc As ModelDoc2
            Select Case CStr(xml.Root.Attribute("type"))
                Case "part" : doc = New PartDoc
                Case "assembly" : doc = New AssemblyDoc
                Case "drawing" : doc = New DrawingDoc
                Case Else : Throw New InvalidDataException("Unknown document type in " & path)
            End Select
            doc.Xml = xml
            doc.PathName = WindowsPath(IO.Path.GetFullPath(NativePath(path)))
            Return doc
        End Function

        ''' <summary>
        ''' A property value with its $PRP:"Name" links replaced by the values of those properties
        ''' (of the configuration first, then of the file).
        ''' </summary>
        Friend Function ResolveValue(doc As ModelDoc2, configName As String, value As String) As String
            Return Text.RegularExpressions.Regex.Replace(value, "\$PRP:""([^""]*)""",
                Function(m)
                    Dim found = If(configName = "", "", doc.CustomInfo2(configName, m.Groups(1).Value))
                    Return If(found <> "", found, doc.CustomInfo2("", m.Groups(1).Value))
                End Function, Text.RegularExpressions.RegexOptions.IgnoreCase)
        End Function

        ''' <summary>The elements that are annotations of a sheet, a sheet format or a view.</summary>
        Friend ReadOnly AnnotationElements As String() = {"note", "dimension", "gtol", "sfsymbol"}

        Friend Function IsAnnotation(el As XElement) As Boolean
            Return AnnotationElements.Contains(el.Name.LocalName)
        End Function

        ''' <summary>A numeric attribute, or the default when it is missing.</summary>
        Friend Function Number(el As XElement, name As String, Optional [default] As Double = 0) As Double
            Dim a = el.Attribute(name)
            If a Is Nothing Then Return [default]
            Return Double.Parse(a.Value, Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>A list of numbers kept in one attribute, e.g. outline="0.01 0.02 0.1 0.08".</summary>
        Friend Function Numbers(el As XElement, name As String) As Double()
            Dim a = el.Attribute(name)
            If a Is Nothing Then Return Nothing
            Return a.Value.Split(" "c).Select(Function(v) Double.Parse(v, Globalization.CultureInfo.InvariantCulture)).ToArray
        End Function

        Friend Function Invariant(value As Double) As String
            Return value.ToString("R", Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>A flag attribute ("1" is true).</summary>
        Friend Function Flag(el As XElement, name As String) As Boolean
            Return CStr(el.Attribute(name)) = "1"
        End Function

        Friend Sub SetFlag(el As XElement, name As String, value As Boolean)
            el.SetAttributeValue(name, If(value, "1", Nothing))
        End Sub

        ''' <summary>
        ''' The export formats: SaveAs to one of these writes a small text file, not the document.
        ''' </summary>
        Friend ReadOnly ExportFormats As String() = {"STEP", "STP", "IGS", "IGES", "X_T", "X_B", "SAT", "STL", "EPRT", "EASM", "EDRW", "PDF", "DXF", "DWG", "TIF", "JPG", "PNG", "PSD"}

        ''' <summary>
        ''' The export options the user preferences set for a format, as SaveAs reads them (ids of
        ''' swUserPreferenceIntegerValue_e / swUserPreferenceToggle_e).
        ''' </summary>
        Friend Function ExportOptions(format As String) As List(Of String)
            Dim app = SldWorks.Running
            Dim lines As New List(Of String)
            Dim add = Sub(label As String, prefs As Dictionary(Of Integer, Object), id As Integer)
                          If prefs.ContainsKey(id) Then lines.Add(label & ": " & CStr(prefs(id)))
                      End Sub
            Select Case format
                Case "DXF", "DWG"
                    add("version", app.IntegerPreferences, 0)       ' swDxfVersion: 0 = R12 ... 8 = R2018
                    add("splines", app.TogglePreferences, 358)
                Case "TIF", "JPG", "PNG", "PSD"
                    add("color", app.IntegerPreferences, 7)         ' swTiffImageType: 0 black-and-white, 1 colour
                    add("dpi", app.IntegerPreferences, 9)
                    If format = "TIF" Then add("compression", app.IntegerPreferences, 8)
                    If format = "JPG" Then add("quality", app.IntegerPreferences, 385)
                Case "PDF"
                    add("color", app.TogglePreferences, 323)        ' swPDFExportInColor
                    add("dpi", app.IntegerPreferences, 534)
            End Select
            Return lines
        End Function

    End Module
End Namespace

Namespace SWXHelper
    ''' <summary>
    ''' Stand-in for Visual Basic's GetObject, which cannot reach a running program under Mono: the
    ''' running SolidWorks is this stand-in's. Unqualified calls in SWXHelper bind here first.
    ''' </summary>
    Public Module RunningObjects
        Public Function GetObject(Optional PathName As String = Nothing, Optional [Class] As String = Nothing) As Object
            If PathName Is Nothing AndAlso String.Equals([Class], "SldWorks.Application", StringComparison.OrdinalIgnoreCase) Then
                Return SolidWorks.Interop.sldworks.SldWorks.Running
            End If
            Return Interaction.GetObject(PathName, [Class])
        End Function
    End Module
End Namespace
