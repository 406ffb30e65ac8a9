''' <summary>
''' Checks the S.M.A.R.T. tab. Each physical drive becomes one group headed by its model and device
''' path, and each attribute row of the first drive gives its name, current, worst and raw value. A
''' drive without data gets a single notice row. A rescan is expected to show nine rows, eight
''' attributes plus the notice, rather than adding them a second time.
''' </summary>
Public Class SmartTests

    Public Sub New()
        Init()
    End Sub

    <Fact>
    Public Sub EachDriveShowsItsAttributesOrThatItHasNone()
        Using f As MainForm = ShowMainForm()
            ShowTab(f, f.SMART)
            Assert.Equal({"SATA SSD 500GB  (\\.\PHYSICALDRIVE0)", "USB Flash Disk  (\\.\PHYSICALDRIVE1)"}, f.ListView1.Groups.Cast(Of ListViewGroup).Select(Function(g) g.Header))
            Dim rows = f.ListView1.Groups(0).Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToList
            Assert.Equal(8, rows.Count)
            Assert.Contains("Temperature|64|49|36", rows)
            Assert.Contains("Power-On Hours|96|96|16021", rows)
            ' Six raw bytes, low byte first.
            Assert.Contains("Attribute 241|99|99|21845012345", rows)
            Assert.Equal({"S.M.A.R.T. not available"}, f.ListView1.Groups(1).Items.Cast(Of ListViewItem).Select(Function(i) i.Text))

            f.btnRescan.PerformClick()
            Assert.Equal(9, f.ListView1.Items.Count)
        End Using
    End Sub

End Class
