''' <summary>
''' State withholding worked out from small tax tables of the shape the routines read, the street
''' of a plain address line, and the code a new employee is offered.
''' </summary>
<Collection("PR")>
Public Class StateTaxTablesAndLookupsTests

    Private Shared Function StateTax(ByVal xml As String, ByVal state As String, ByVal status As String, ByVal weeklyWages As Decimal, Optional ByVal addCode As String = "") As Decimal
        Dim doc As New Xml.XmlDocument()
        doc.LoadXml(xml)
        Return Math.Round(CalculateStateTax(doc, New Xml.XmlNamespaceManager(doc.NameTable), "2026", "Weekly", status, 0, weeklyWages, state, 0D, addCode), 2)
    End Function

    <Fact>
    Public Sub Alabama_StandardDeduction_IsTheRowOfTheAnnualWages()
        Dim xml = "<tables><table id='1'><marital_status type='s'><deduction_range><rows>" &
                  "<row type='range' lower_limit='0' upper_limit='30000' amount='2500'/>" &
                  "<row type='range' lower_limit='30000' upper_limit='100000' amount='2000'/>" &
                  "</rows></deduction_range></marital_status></table></tables>"
        ' 52,000 a year less the 2,000 deduction is 50,000: 10 + 100 + 5% of 47,000 = 2,460, over 52 weeks.
        Assert.Equal(47.31D, StateTax(xml, "AL", "1", 1000D))
    End Sub

    <Fact>
    Public Sub Louisiana_Withholding_IsWorkedOut()
        Dim xml = "<STATERATES><TABLE STATERATEID='1'><TAXCLASS><FILING_STATUS FS_STATUS='Single or Mar. File Sep.' CREDIT_AMOUNT='12500'/>" &
                  "</TAXCLASS></TABLE></STATERATES>"
        ' 1.85% of the week's 1,000, with no bracket tax and no exemptions.
        Assert.Equal(18.5D, StateTax(xml, "LA", "2", 1000D))
    End Sub

    <Fact>
    Public Sub Connecticut_M4_Surtax_IsReadFromTheSurtaxTable()
        Dim xml = "<AmericanTaxTable><Tables>" &
                  "<Table ID='2'><Tax PayPeriod='1010'><Status MaritalStatus='330'><B NoExemptionRange='False' BaseWage='0' Rate='3' BaseAmount='0'/></Status></Tax></Table>" &
                  "<Table ID='3'><Tax PayPeriod='1018'><Status MaritalStatus='331'><B NoExemptionRange='False' BaseWage='0' Rate='0' BaseAmount='50'/></Status></Tax></Table>" &
                  "<Table ID='4'><Tax PayPeriod='1026'><Status MaritalStatus='331'><B NoExemptionRange='False' BaseWage='0' Rate='0' BaseAmount='200'/></Status></Tax></Table>" &
                  "</Tables></AmericanTaxTable>"
        ' 3% of 52,000 is 1,560, plus the 50 additional amount and the 200 surtax: 1,810 over 52 weeks.
        Assert.Equal(34.81D, StateTax(xml, "CT", "1", 1000D, "M4"))
    End Sub

    <Fact>
    Public Sub AddressLine_WithoutBoxOrRoom_IsTheStreet()
        Dim street As String = Nothing, room As String = Nothing
        Module_RegularExpressions.RetrieveRoomFromAddressLine(street, room, "100 Main St", "")
        Assert.Equal(("100 Main St", ""), (street, room))
    End Sub

    <Fact>
    Public Sub NewEmployeeCode_FollowsTheLargestWholeNumberCode()
        Using co As New Company()
            co.AddEmployee("7", "Lee", "PA", 20D, 40)
            co.AddEmployee("7.5", "Kim", "PA", 20D, 40)
            co.AddEmployee("8", "Roe", "PA", 20D, 40)
            Assert.Equal(9L, GetNewEmployeeID())
        End Using
    End Sub
End Class
