''' <summary>
''' Friend class that declares no members of its own and is visible only inside its assembly.
''' </summary>
Friend Class CustomSpacing

End Class
