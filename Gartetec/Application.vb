''' <summary>
''' Declares an empty class with no members, fields or behaviour.
''' </summary>
Friend Class ApplicationVide

End Class
