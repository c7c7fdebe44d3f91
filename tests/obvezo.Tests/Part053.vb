' System parameters (053) through frmMain as DoProg opens it (menu 09.07).
Imports obvezo.System_Para

<TestFixture>
Public Class Part053
    <Test>
    Public Sub ViewAndSaveAgentParameters()
        Dim agents As String = Db.AgentList("T53")
        ' Deleting T53's rows first leaves exactly the two rows inserted next.
        Db.Query("DELETE FROM tblHT_Parameter WHERE AGENT_CODE='T53'")
        Db.Query("INSERT INTO tblHT_Parameter (AGENT_CODE, PARA_CODE, PARA_NAME, PARA_VALUE) VALUES ('T53', 'HK_SB', N'Hãng bay', 0), ('T53', 'FFPCODE', N'Mã FFP', 1)")
        Ui.Clear()
        Dim f As frmMain = Ui.Open(New frmMain(agents, Db.UserWithRights("09.07"), "09.07"))
        Try
            Assert.AreEqual(2, f.fps_Sheet1.RowCount)
            ' The row is found by its code instead of its position. With only two rows, the other
            ' one is 1 - r.
            Dim r As Integer = Part030.Pick(f.fps_Sheet1, 0, "HK_SB")
            ' A click in column 2 flips each value. HK_SB goes from 0 to True and FFPCODE from 1
            ' to False, and the checks after the save confirm both.
            Ui.ClickCell(f.fps, r, 2)
            Ui.ClickCell(f.fps, 1 - r, 2)
            Ui.Click(f.btnghi)
            Assert.AreEqual({"Ghi dữ liệu thành công!"}, Ui.Messages.ToArray())
            Assert.AreEqual(True, Db.Scalar("SELECT PARA_VALUE FROM tblHT_Parameter WHERE AGENT_CODE='T53' AND PARA_CODE='HK_SB'"))
            Assert.AreEqual(False, Db.Scalar("SELECT PARA_VALUE FROM tblHT_Parameter WHERE AGENT_CODE='T53' AND PARA_CODE='FFPCODE'"))
        Finally
            f.Close()
        End Try
    End Sub

    <Test>
    Public Sub SavingNeedsTheAddRight()
        ' Part050.NewUser gives this user no rights, so the save button must be disabled.
        Dim f As frmMain = Ui.Open(New frmMain(Db.AgentList("T53"), Part050.NewUser("T53"), "09.07"))
        Try
            Assert.IsFalse(f.btnghi.Enabled)
        Finally
            f.Close()
        End Try
    End Sub
End Class
