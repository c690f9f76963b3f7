Partial Public NotInheritable Class MainFormPR
    Inherits C1.Win.C1Ribbon.C1RibbonForm

End Class
