' Maps an ItemLocation XML root onto a form's settings: its registration key, operation type and
' the string UIDs of the parent form, controls and matrix columns are attributes, while optional
' BatchLocation and BinLocation objects become child elements. Two members are computed.
' FromLocCodeColUid falls back to LocCodeColUid, and QtyCheck is true only when both child objects
' are present.
Imports System.Xml.Serialization
<XmlRoot("ItemLocation")>
Public Class ItemLocation
    Public Sub New()
        ' XmlSerializer runs this constructor before it applies attributes, so CheckButtonUid is
        ' "1" unless the XML supplies its own value.
        Me.CheckButtonUid = "1"
    End Sub

    <XmlAttribute("RegKey")>
    Public Property RegKey As String
    <XmlAttribute("FormOpType")>
    Public Property FormOpType As B3_FormOpType
    <XmlAttribute("FatherFormUid")>
    Public Property FatherFormUid As String
    <XmlAttribute("FatherFormObjType")>
    Public Property FatherFormObjType As String
    <XmlAttribute("CheckButtonUid")>
    Public Property CheckButtonUid As String
    <XmlAttribute("InDateUid")>
    Public Property InDateUid As String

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
    <XmlAttribute("FromLocCodeColUid")>
    Public Property FromLocCodeColUid As String
        Set(ByVal value As String)
            lsFromLocCodeColUid = value
        End Set
        Get
            ' The getter returns LocCodeColUid when no non-empty value was assigned. For example,
            ' with only LocCodeColUid set to "c1", this returns "c1". IIf yields Object, which is
            ' converted back to String here.
            Return IIf(String.IsNullOrEmpty(lsFromLocCodeColUid), LocCodeColUid, lsFromLocCodeColUid)
        End Get
    End Property
    ''' <summary>
    ''' This field keeps only the value assigned directly, so it stays distinct from the fallback
    ''' that the getter returns.
    ''' </summary>
    Private lsFromLocCodeColUid As String
    <XmlAttribute("QuantityColUid")>
    Public Property QuantityColUid As String
    <XmlAttribute("NumPerMsrColUid")>
    Public Property NumPerMsrColUid As String
    <XmlAttribute("BinAllocColUid")>
    Public Property BinAllocColUid As String
    <XmlAttribute("BsType")>
    Public Property BsType As String

    ''' <summary>
    ''' 对应批号列头
    ''' </summary>
    <XmlAttribute("BsTypeColUid")>
    Public Property BsTypeColUid As String
    ''' <summary>
    ''' 对应批号列头,非基表有效
    ''' </summary>
    <XmlAttribute("BsEntryColUid")>
    Public Property BsEntryColUid As String
    ''' <summary>
    ''' 对应批号列头，行号列，非基表有效,非单号加序列号时有效
    ''' </summary>
    <XmlAttribute("BsLineColUid")>
    Public Property BsLineColUid As String
    <XmlAttribute("DistNumberColUid")>
    Public Property DistNumberColUid As String

    <XmlElement("BatchLocation")>
    Public Property BatchLocation As BatchLocation
    <XmlElement("BinLocation")>
    Public Property BinLocation As BinLocation

    <XmlAttribute("QtyCheck")>
    Public ReadOnly Property QtyCheck As Boolean
        Get
            ' A missing BatchLocation or BinLocation element leaves its property Nothing, which
            ' makes this False.
            Return Me.BatchLocation IsNot Nothing AndAlso Me.BinLocation IsNot Nothing
        End Get
    End Property
End Class
