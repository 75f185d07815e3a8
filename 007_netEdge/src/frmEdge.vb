''' <summary>
''' isSymSupported is never set in this class, so it stays False until a caller assigns it.
''' </summary>
Public Class frmEdge
    'isSymSupported 변수를 통해 Symbol 및 Marker 표현 지원 여부 확인
    Public isSymSupported As Boolean

End Class
    
