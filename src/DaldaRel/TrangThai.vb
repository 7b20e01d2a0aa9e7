Namespace DaldaRel.Constants
''' <summary>The form's editing state. 1 stands for a new record (IFormDoi sets it as a literal).</summary>
Public Enum TrangThai
    KhongLam = 0
    Sua = 2
End Enum
End Namespace
