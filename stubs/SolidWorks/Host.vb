' Stand-in SolidWorks host: how this stand-in keeps its documents. It is no CAD kernel: a
' document is a text file with the usual extension (.SLDPRT, .SLDASM, .SLDDRW) holding this
' plain XML, and the API calls read and change it in memory; Save* write it back.
'
'   <document type="part|assembly|drawing">
'     <property name="Material" type="30" value="Steel"/>         file custom properties
'     <configuration name="Default" active="1">                   (type: swCustomInfoType_e)
'       <property name="Cost" type="30" value="$PRP:&quot;Material&quot;"/>
'     </configuration>
'     <feature name="Bill of Materials1" type="BomFeat">        a feature (type: GetTypeName)
'       <table header="top|bottom">                            a BOM table (Feature.vb, TableAnnotation.vb)
'         <column type="202" width="0.015" hidden="1"/>        type: BOM column type; width m
'         <row height="0.006" hidden="1"><cell>1</cell>        cells in column order
'           <component name="Bracket-1" file="Bracket.SLDPRT" configuration="Default"/>
'         </row>                                               the row's components
'       </table>
'     </feature>
'     <sheet name="Sheet1">                                    a drawing sheet and its views
'       <view name="Drawing View1" model="Bracket.SLDPRT" configuration="Default"/>
'     </sheet>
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
        ''' The full Windows-style path of a file a document names (a component's or a view's
        ''' model): a relative name is taken from the document's folder.
        ''' </summary>
        Friend Function ReferencedPath(owner As ModelDoc, file As String) As String
            Dim folder = IO.Path.GetDirectoryName(NativePath(owner.PathName))
            Return WindowsPath(IO.Path.GetFullPath(IO.Path.Combine(folder, NativePath(file))))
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
