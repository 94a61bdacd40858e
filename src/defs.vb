Imports Syvoza.Detail.dtStat

''' <summary>
''' These globals are shared by every form and stay Nothing until assigned.
''' </summary>
Public Module defs

    Public gDetailOptMgr As cDetailOptMgr

    Public gClotureMgr As ClotureMgr

    ''' <summary>
    ''' Delegate used by some functions
    ''' </summary>
    Public Delegate Function FidelFilterValueCheck(ByVal value As Object) As Boolean

End Module
