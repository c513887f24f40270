Namespace SAM
Partial Class ScumDB
End Class
End Namespace
