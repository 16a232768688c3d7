''' <summary>
''' The company screens keep a TORMENEXCompany field, but do their company work through
''' TORMENEXCommonMaster (tag COMPMST), so the class has no members of its own.
''' </summary>
Public Class TORMENEXCompany
End Class
