' Reads the program's own assembly attributes for its captions.
Public Class AssemblyInfo
	Public ReadOnly Property Title() As String
		Get
			Dim attr As Reflection.AssemblyTitleAttribute = Attribute.GetCustomAttribute(GetType(AssemblyInfo).Assembly, GetType(Reflection.AssemblyTitleAttribute))
			Return attr.Title
		End Get
	End Property
End Class
