''' <summary>
''' Opens the host on the existing data and checks that the group list holds every t_tp_ogroup row
''' and that the selected group's three rooms become rows in order, each with its bookings.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub PlugInLoadsGroupsAndOneRowPerRoomWithItsBookings()
        Using t As New TestHost
            Dim groups = CType(t.Main.cmbOGrp.DataSource, DataTable)
            Assert.Equal(CLng(TestHost.Scalar("select count(*) from t_tp_ogroup")), CLng(groups.Rows.Count))
            Assert.Equal("Gästehaus", t.Main.cmbOGrp.Text)
            Dim rows = t.Rows()
            Assert.Equal({"Zimmer 1    EZ", "Zimmer 2    DZ", "Zimmer 3    DZ"}, rows.Select(Function(r) r.GroupTitle).ToArray())
            Assert.Equal("Familie Maier", rows(0).Single().Title)
            Assert.Equal("Herr Novak", rows(1).Single().Title)
            Assert.Empty(rows(2))
        End Using
    End Sub

End Class
