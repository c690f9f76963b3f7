' Partial ribbon form holding public fields that other code sets and reads for customer, company,
' database and connection values.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public NotInheritable Class MainFormPR
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'Required by the Windows Form Designer

#Region " Public Class Declaration "
    Private myStateRibbonGroup As C1.Win.C1Ribbon.RibbonGroup
    ''' <summary>
    ''' String fields start as Nothing until assigned.
    ''' </summary>
    Public m_strCustomerID As String
    Public m_strMyCompanyID As String
    Public m_strMyCompanyName As String
    Public m_strCustomerStates As String
    Public m_strDatabasePath As String
    Public m_strConnectionString As String
    Public m_strMainAmeVersion As String
    Public m_strCustomerModules As String
    ''' <summary>
    ''' Unassigned, this holds DateTime.MinValue.
    ''' </summary>
    Public m_datCustomerExpDate As DateTime

#End Region

End Class
