Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports System.Xml.XPath

Partial Module Module_1099

End Module
