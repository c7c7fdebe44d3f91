' Degrees (055) through frmMainBangCap as DoProg opens it (menu 04.01).
Imports obvezo.DMBangCap

<TestFixture>
Public Class Part055
    ''' <summary>
    ''' Catalogue gets the main, edit and find form types, a factory that opens the main form with
    ''' right 04.01, the table, its name column and a noun. The last argument is an insert that
    ''' makes a degree held by employee T055, and each test runs one Catalogue scenario with this
    ''' setup.
    ''' </summary>
    Private ReadOnly Cat As New Catalogue(Of frmMainBangCap, frmThemSua, frmFind)(
        Function() New frmMainBangCap(Db.UserWithRights("04.01"), "04.01"), "tblDM_BangCap", "TenBangCap", "bằng cấp",
        "INSERT INTO tblNS_NV_Bang (MaNhanVien, BangID) VALUES ('T055', @p0)")

    <Test> Public Sub ListByStatus()
        Cat.ListByStatus()
    End Sub
    <Test> Public Sub FindByName()
        Cat.FindByName()
    End Sub
    <Test> Public Sub AddRefusesEmptyAndDuplicateNames()
        Cat.AddRefusesEmptyAndDuplicateNames()
    End Sub
    <Test> Public Sub EditRenamesAndRefusesAnotherName()
        Cat.EditRenamesAndRefusesAnotherName()
    End Sub
    <Test> Public Sub DeleteRefusesADegreeAnEmployeeHolds()
        Cat.DeleteRefusesARowInUse()
    End Sub
End Class
