Namespace Global.SharedOP_common
    Public Module SharedRoutines_Common
        Public Const RS As String = ChrW(30) ' record separator joining itemLabel's parts
        Public Const DQ As String = """"
        Public Const SQ As String = "'"
    End Module
End Namespace
