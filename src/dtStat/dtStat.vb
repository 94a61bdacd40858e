Namespace dtStat

    ''' <summary>
    ''' Detail options manager; defs.gDetailOptMgr declares it and it stays Nothing until assigned.
    ''' </summary>
    Public Class cDetailOptMgr
    End Class

    ''' <summary>
    ''' Till closure manager; defs.gClotureMgr declares it and it stays Nothing until assigned.
    ''' </summary>
    Public Class ClotureMgr
    End Class

End Namespace
