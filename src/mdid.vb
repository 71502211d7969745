''' <summary>
''' Declares mdid as an empty Friend class with no members.
''' </summary>
Friend Class mdid
End Class
