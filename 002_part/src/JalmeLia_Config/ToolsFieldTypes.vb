Namespace JalmeLia_Config
''' <summary>Types of module Tools' fields 뎮덗, 뎮덕, 뎮뎟, 뎮덾 and of OknoGłówne.DataProvider; no member of them is used.</summary>
Public Class 덪
End Class

Public Class 뎎
End Class

Public Class 뎄
End Class

Public Class 뎓
End Class

Public Class DataProvider
End Class
End Namespace
