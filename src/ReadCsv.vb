''' <summary>
''' Declares a class with no members, so it holds no state and does no work.
''' </summary>
Class ReadCsv
End Class
