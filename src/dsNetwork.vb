Partial Class dsNetwork
End Class
