Partial Module Module_WA

End Module
