' Placeholder for the program's hidden strings. Their data is not part of this project and is not
' decoded, so every id resolves to its own decimal digits: the program shows numbers for its texts.
Friend NotInheritable Class StringResources

    Public Shared Function ResolveString(ByVal id As Integer) As String
        Return id.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
