Imports astro.My

''' <summary>
''' The four Ref Data screens, opened as the menu opens them, on the built database.
''' </summary>
Public Class RefDataTests

    ''' <summary>
    ''' FormattedValue is the text as the grid shows it. Rows keep grid order, so an index found in
    ''' one column's list picks the same row in another column's list.
    ''' </summary>
    Private Shared Function Cells(ByVal pGrid As DataGridView, ByVal pColumn As String) As List(Of String)
        Return pGrid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(pColumn).FormattedValue)).ToList()
    End Function

    <Fact>
    Public Sub Constellations_ListsAllEightyEight()
        Using f As New frmConstellations
            f.Show()
            ' This is an exact count, so any extra row in the grid would fail the test.
            Assert.Equal(88, f.grdDataGrid2.Rows.Count)
            Dim i = Cells(f.grdDataGrid2, "code").IndexOf("Ori")
            Assert.Equal("Orion", Cells(f.grdDataGrid2, "name")(i))
            Assert.Contains("M42", Cells(f.grdDataGrid2, "messier_objects")(i))
        End Using
    End Sub

    <Fact>
    Public Sub BrightestStars_BrightestFirstWithSignedDeclination()
        Using f As New frmBrightestStars
            f.Show()
            ' Only a range is checked, so small changes to the list do not break the test. Row
            ' order is checked through row 0 below.
            Assert.InRange(f.grdDataGrid2.Rows.Count, 40, 60)
            Assert.Equal("Sirius", Cells(f.grdDataGrid2, "name")(0))
            ' The first row must be the brightest star, and its declination text carries the sign
            ' and two-digit degrees.
            Assert.Equal("-16:43", Cells(f.grdDataGrid2, "decstr")(0))
        End Using
    End Sub

    <Fact>
    Public Sub AllChartStars_ListsTheChartStarsWithRaInHours()
        Using f As New frmPPMStars
            f.Show()
            Assert.True(f.grdDataGrid2.Rows.Count > 1000)
            Dim i = Cells(f.grdDataGrid2, "starname").IndexOf("Betelgeuse")
            Assert.Equal("05:55", Cells(f.grdDataGrid2, "rastr")(i))
            Assert.Equal("+07:24", Cells(f.grdDataGrid2, "dec")(i))
            ' Mintaka, at -0 17', keeps its minus.
            i = Cells(f.grdDataGrid2, "starname").IndexOf("Mintaka")
            Assert.Equal("-00:17", Cells(f.grdDataGrid2, "dec")(i))
        End Using
    End Sub

    <Fact>
    Public Sub ObjectsByConstellation_FindsThePickedConstellationsObjects()
        Using f As New frmConstObjectsList
            f.Show()
            ' Find at once searches the constellation shown first, Andromeda.
            f.b_find.PerformClick()
            ' Value is an Object, so the = against "31" is a late-bound Visual Basic comparison.
            Assert.Contains(f.grdDataGrid2.Rows.Cast(Of DataGridViewRow), Function(r) r.Cells("nbr").Value = "31")
            ' The constellation is picked by its three-letter code, the combo's value, not by its
            ' displayed name.
            f.cbConstList.SelectedValue = "Ori"
            f.chkShowBrightStars.Checked = True
            f.chkShowObjectNGC.Checked = True
            f.b_find.PerformClick()
            ' Source and number are joined with a space. The NGC numbers already carry their
            ' prefix, which gives "NGC NGC 1976", and a bright star's number is its Greek letter
            ' name.
            Dim rows = f.grdDataGrid2.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("source").Value & " " & r.Cells("nbr").Value).ToList()
            Assert.Contains("Messier 42", rows)
            Assert.DoesNotContain("Messier 31", rows)
            Assert.Contains("NGC NGC 1976", rows)
            Assert.Contains("Bright Star Beta", rows)

            ' Messier 2, at -0 49', keeps its minus.
            f.cbConstList.SelectedValue = "Aqr"
            f.b_find.PerformClick()
            ' First throws if no row has number 2, so a missing row fails here with an exception
            ' rather than an assertion.
            Assert.Equal("-00:49", CStr(f.grdDataGrid2.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("nbr").Value = "2").Cells("decstr").Value))

            ' With no catalogue ticked the grid is empty.
            f.chkShowBrightStars.Checked = False
            f.chkShowObjectNGC.Checked = False
            f.chkShowObjectMessier.Checked = False
            f.chkShowObjectCaldwell.Checked = False
            f.b_find.PerformClick()
            ' Zero means no rows at all, so the grid shows no blank new-entry row either.
            Assert.Equal(0, f.grdDataGrid2.Rows.Count)
        End Using
    End Sub

End Class
