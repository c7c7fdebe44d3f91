' Religions (020) through frmMainTonGiao as DoProg opens it (menu 08.07).
Imports obvezo.DMTonGiao

<TestFixture>
Public Class Part020
    Private ReadOnly Cat As New Catalogue(Of frmMainTonGiao, frmThemSua, frmFind)(
        Function() New frmMainTonGiao(Db.UserWithRights("08.07"), "08.07"), "tblDM_TonGiao", "TenTonGiao", "tôn giáo",
        "INSERT INTO tblNS_NhanVien (MaNhanVien, TonGiaoID) VALUES ('T020', @p0)")

    ''' <summary>
    ''' Each test hands over to the catalogue check of the same name, except the delete test, which
    ''' uses the in-use check.
    ''' </summary>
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
    <Test> Public Sub DeleteRefusesAReligionInUse()
        Cat.DeleteRefusesARowInUse()
    End Sub
End Class
