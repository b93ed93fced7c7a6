' Holds three shared read-only string codes, with None as "0".
Imports System.Xml.Serialization
Public Class B3_SnBObjType
    Public Shared ReadOnly Batch As String = "10000056"
    Public Shared ReadOnly Series As String = "10000057"
    Public Shared ReadOnly None As String = "0"
End Class
