Imports C1.Win.C1Ribbon
Imports C1.Win.C1Preview
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Partial Class PR_DirectDepositACHFile
    Inherits C1RibbonForm

End Class
