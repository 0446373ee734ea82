''' <summary>
''' Keyed list of clsRecruitReport objects held in a Visual Basic Collection, so positions start at
''' 1.
''' </summary>
Public Class clsRecruitReportList

    'local variable to hold collection
    Private mCol As Collection

#Region "Add Item to Collection"

    Public Function Add(ByVal propclsRecruitReport As clsRecruitReport, Optional ByVal sKey As String = "") As clsRecruitReport

        '  create a new object

        Dim objNewMember As clsRecruitReport

        ' The new instance is replaced at once by the passed report, so the caller's report is
        ' what gets stored and returned.
        objNewMember = New clsRecruitReport
        'set the properties passed into the method
        objNewMember = propclsRecruitReport

        ' An empty key adds the report without a key. A key already in the collection makes
        ' Collection.Add raise an error.
        If Len(sKey) = 0 Then
            mCol.Add(objNewMember)
        Else
            mCol.Add(objNewMember, sKey)
        End If

        'return the object created
        Add = objNewMember
        objNewMember = Nothing
    End Function

#End Region

    ''' <summary>
    ''' Takes a 1-based position or a string key. An unknown key or a position out of range raises
    ''' an error.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal vntIndexKey As Object) As clsRecruitReport
        Get
            Item = CType(mCol.Item(vntIndexKey), clsRecruitReport)
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        mCol = New Collection
    End Sub

End Class
