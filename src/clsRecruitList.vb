''' <summary>
''' Recruits are stored in a FlexBag keyed by CStr(RecruitID).
''' </summary>
Public Class clsRecruitList

    Private rootUdt As FlexBagLib.FlexBag

    ''' <summary>
    ''' The key is the RecruitID as a string, so Delete can be given that same string to remove this
    ''' recruit.
    ''' </summary>
    Public Sub Add(ByVal oRecruit As clsRecruit)
        'Used to add a recruit object to the collection.  Called whenever a new recruit is generated.
        rootUdt.Add(oRecruit, CStr(oRecruit.RecruitID))
    End Sub

    Default Public ReadOnly Property Item(ByVal Index As Object) As clsRecruit
        Get
            Return rootUdt.Item(Index)
        End Get
    End Property

    Public Function Count() As Short
        'Returns the number of clsRecruit objects that are stored in the collection.

        Count = rootUdt.Count
    End Function

    ''' <summary>
    ''' Index is passed unchanged to the FlexBag's Remove.
    ''' </summary>
    Public Sub Delete(ByVal Index As Object)
        'Removes the clsRecruit specified by the Index passed into Delete.  This might be whenever a recruit hits the sign date or is for some other reason no longer going to be recruited.

        rootUdt.Remove(Index)
    End Sub


    Public Sub New()
        rootUdt = New FlexBagLib.FlexBagClass
    End Sub

    Protected Overrides Sub Finalize()

        MyBase.Finalize()

    End Sub

End Class
