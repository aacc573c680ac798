' Stand-in for iText's Layout.Borders namespace, which Module1 imports; cells here always get a thin black border.
Namespace Layout.Borders

    Public MustInherit Class Border
    End Class

End Namespace
