Partial Class ME_941ME_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

End Class
