' Names three field padding choices (none, left, right) with fixed values 0, 1 and 2.
Namespace ReadWriteUtility
Public Enum FieldPaddingType
    none = 0
    left = 1
    right = 2
End Enum
End Namespace
