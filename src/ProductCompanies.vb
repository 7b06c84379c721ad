''' <summary>
''' Shared, program-wide state for the company names picked on a form and for per-license company
''' limits.
''' </summary>
Module ProductCompanies
    Public QBCompanySelectedFromFormLO As New List(Of String)
    Public ProductTotalCompaniesSupported As Int16
    Public Const ProductDiamondMaxCompaniesUnlimitedCon As Short = -9999
    Public ProductMaxCompaniesPerLicense As Short = -1
    Public ProductMaxAddtlLicences As Short = 0
    Public ProductDiamondMaxCompaniesCon As Short = 5
End Module
