' Two enumerations whose XmlEnum attributes make XmlSerializer read and write each member as its
' own integer value in text, so DataTable is stored as "2" and BinSelectNormal as "7".
Imports System.Xml.Serialization
Public Enum B3_DataSourceType
    <XmlEnum("1")>
    DBDataSource = 1

    <XmlEnum("2")>
    DataTable = 2
End Enum
Public Enum B3_FormOpType
    <XmlEnum("1")>
    BatchCreateNormal = 1

    <XmlEnum("2")>
    BatchSelectForReturn = 2
    <XmlEnum("3")>
    BatchSelectNormal = 3
    <XmlEnum("4")>
    BatchCreateForTransfer = 4
    <XmlEnum("5")>
    BatchCreateForReturn = 5

    <XmlEnum("6")>
    BinCreateNormal = 6
    <XmlEnum("7")>
    BinSelectNormal = 7

End Enum
