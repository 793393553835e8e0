''' <summary>One row of the exercise recorder's list while the rows are moved: the name and the three values.</summary>
Friend Structure ListItemValues
    Public fld_name As String
    Public fld_inten As Single
    Public fld_intensH As Single
    Public fld_intensL As Single
End Structure
