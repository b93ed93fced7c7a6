' Carries a registration key and the string UIDs of a parent form, its matrix and the matrix
' columns for line, item code, version, location and quantity, serialized as attributes of an
' ItemOnHandRegisterParam root.
Imports System.Xml.Serialization

<XmlRoot("ItemOnHandRegisterParam")>
Public Class ItemOnHandRegisterParam
    <XmlAttribute("RegKey")>
    Public Property RegKey As String
    <XmlAttribute("MenuName")>
    Public Property MenuName As String
    <XmlAttribute("FatherFormUid")>
    Public Property FatherFormUid As String
    <XmlAttribute("MatrixUid")>
    Public Property MatrixUid As String
    <XmlAttribute("LineIdColUid")>
    Public Property LineIdColUid As String
    <XmlAttribute("ItemCodeColUid")>
    Public Property ItemCodeColUid As String
    <XmlAttribute("ItemVerColUid")>
    Public Property ItemVerColUid As String
    <XmlAttribute("LocCodeColUid")>
    Public Property LocCodeColUid As String
    <XmlAttribute("QuantityColUid")>
    Public Property QuantityColUid As String

    Public Sub New()
        ' A fixed default caption is set here, and a MenuName attribute in the XML replaces it
        ' after construction.
        Me.MenuName = "查看库存"
    End Sub
End Class
