''' <summary>
''' Names the forms give to BCLCommonMaster instead of literals.
''' </summary>
Public Module MasterTableName
    ''' <summary>The form tag of the company master.</summary>
    Public Const COMPANY As String = "COMPMST"
End Module

''' <summary>
''' The id argument of GetMaster for a whole master: 0, the value by which the data layer returns
''' every row.
''' </summary>
Public Enum PK_ID
    COMPANY_ID = 0
End Enum

''' <summary>
''' The id argument of GetMaster when a form fills its filter combos: 0, every row.
''' </summary>
Public Enum PageMode
    Filter = 0
End Enum
