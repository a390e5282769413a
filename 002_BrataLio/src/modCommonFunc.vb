Module modCommonFunc


    '读入FLASH空间内部数据

    Public Function CommonFunc_FetchW25qFileToBuf() As Boolean

        ' Returns True without reading anything.
        Return True

    End Function


End Module
