' Declares two module-private string fields, each starting as Nothing until assigned.
Partial Module modRatePlayers

    Dim s_wn11_search_pos As String
    Dim s_anc_search_pos As String

End Module
