' Ethnic groups (064) through frmMainDanToc as DoProg opens it (menu 08.06).
Imports obvezo.DMDanToc

<TestFixture>
Public Class Part064
    Private ReadOnly Cat As New Catalogue(Of frmMainDanToc, frmThemSua, frmFind)(
        Function() New frmMainDanToc(Db.UserWithRights("08.06"), "08.06"), "tblDM_DanToc", "TenDanToc", "dân tộc",
        "INSERT INTO tblNS_NhanVien (MaNhanVien, DanTocID) VALUES ('T064', @p0)")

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
    ''' <summary>
    ''' Ethnic groups are rows of tblDM_DanToc, so the shared row-in-use check serves as this test.
    ''' </summary>
    <Test> Public Sub DeleteRefusesAGroupInUse()
        Cat.DeleteRefusesARowInUse()
    End Sub
End Class
