Public Class StartTests
    <Fact>
    Public Sub Anmelden_als_Mitarbeiter_oeffnet_den_Verleih()
        NeueUmgebung()
        Dim start As fMbnStart = Nothing
        Assert.Null(Starten(start))
        Assert.Equal("Bibliothek (0-000)", Ui.Auf(Function() start.lblBibName.Text))
        Assert.Equal("0", Ui.Auf(Function() start.lblMed.Text))
        Assert.Equal("0 (0)", Ui.Auf(Function() start.lblBen.Text))
        Dim f = Assert.IsType(Of fMikroBibN)(Ui.Klick(start.cmdWeiter))
        Assert.Equal(0, Ui.Auf(Function() f.tbMbN.SelectedIndex))
    End Sub
End Class
