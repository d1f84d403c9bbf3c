Namespace frmG
    ''' <summary>The translator, colour and report connection that the sale screen keeps.</summary>
    Public Module ccaf61f5d1c0b96edb860e11ea896a93d
        Public c6c18eb4ed9f9fd842a667463ed4d3d1a As UtilidadesNet.IdiomasNet
        Public c1515811d15a169657b30afc7882052c1 As Color
        Public c7c674758be26e93c39151a671e758909 As OleDbConnection
    End Module
End Namespace
