Public Class 关于出账易

End Class
