Public Class main

End Class
