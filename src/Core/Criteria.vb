Namespace Cylaza.Mediware.CAS.Core
    ' Criteria of a master's Retrieve; the page sets none, so every row comes back.
    Public Class Criteria
    End Class
End Namespace
