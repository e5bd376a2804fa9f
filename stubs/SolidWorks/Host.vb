' Stand-in SolidWorks host: how this stand-in keeps its documents. It is no CAD kernel: a
' document is a text file with the usual extension (.SLDPRT, .SLDASM, .SLDDRW) holding this
' plain XML, and the API calls read and change it in memory; Save* write it back.
'
'   <document type="part|assembly|drawing">
'     <property name="Material" type="30" value="Steel"/>         file custom properties
'     <configuration name="Default" active="1">                   (type: swCustomInfoType_e)
'       <property name="Cost" type="30" value="$PRP:&quot;Material&quot;"/>
'     </configuration>
'     <feature name="Bill of Materials1" type="BomFeat"><table>     a drawing's BOM (Feature.vb)
'       <row><cell type="202">ITEM NO.</cell>...</row>            header row: column types
'       <row><cell>1</cell>...<component file configuration/></row>  rows and their components
'     </table></feature>
'     <sheet name paper scale active>                              drawing sheets (Sheet.vb)
'       <view name model configuration scale displaymode ...>      views (View.vb)
'       <note name text x y balloon .../>                          notes of a sheet or view (Note.vb)
'       <sfsymbol name type x y sampling method .../>              surface finish symbols (SFSymbol.vb)
'     </sheet>
'     <textformat of="surfacefinish" font points/>                 text format preference
'     ...
'   </document>
'
' The elements below <document> grow with the callers: each member that reads the model says at
' its place which elements and attributes it uses.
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
        ''' A file named by a document (a view's model, a component's file): relative names are
        ''' taken from the folder of the document that names them.
        ''' </summary>
        Friend Function ReferencedPath(owner As ModelDoc, file As String) As String
            Return IO.Path.Combine(IO.Path.GetDirectoryName(NativePath(owner.PathName)), NativePath(file))
        End Function

        ''' <summary>A number attribute read with the invariant culture, or the default.</summary>
        Friend Function Num(el As XElement, name As String, Optional [default] As Double = 0) As Double
            Dim a = el.Attribute(name)
            Return If(a Is Nothing, [default], Double.Parse(a.Value, Globalization.CultureInfo.InvariantCulture))
        End Function

        ''' <summary>Writes a number attribute with the invariant culture.</summary>
        Friend Sub SetNum(el As XElement, name As String, value As Double)
            el.SetAttributeValue(name, value.ToString(Globalization.CultureInfo.InvariantCulture))
        End Sub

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
