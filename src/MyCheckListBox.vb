''' <summary>
''' The option list of formZone (myClbOption): a plain CheckedListBox. Its nine items are set in
''' the designer in the order formZone.DisplayValue and CaseZoneFunction index them.
''' </summary>
Public Class MyCheckListBox
    Inherits CheckedListBox
End Class
