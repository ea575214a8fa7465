Partial Class MainFrm

End Class
