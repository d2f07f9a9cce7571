Public Module mGulf
    ''' <summary>
    ''' Handle choices shared by the Gulf, Euro Bypass and Euro Glide configurators. The values
    ''' are the cmbBarL/cmbBarR indexes, so the combo lists must stay in this order; -1 is "nothing
    ''' chosen".
    ''' </summary>
    Public Enum BP_Tbar
        TB18wKN
        TB24wKN
        TB18
        TB24
        KN_SM
        KN_BTB
        custTbar
        custKnob
        custPull
        Puck_2
        Cpull_8
        Ladder_8
        Traditional_8
        Square_8
        Mitered_8
        Arched_8
        Cpull_6
        Ladder_6
        Traditional_6
        Square_6
        Mitered_6
        Arched_6
        None
    End Enum
End Module
