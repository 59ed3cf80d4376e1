''' <summary>
''' Checks the main window as it opens with no connection: it is the project's default form
''' instance, its title, menus and Communication items come in order, the phase labels show their
''' startup texts, and its picture and icon are loaded.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainWindowOpensWhole()
        Dim window = MainWindow()

        Assert.Same(Global.EC20_Diagnostics.My.MyProject.Forms.EC20Diagnostics, window)
        Assert.Equal("EC20 Diagnostics Part #54392_A_9", window.Text)
        Assert.Equal({"File", "Communication", "Data Logging", "Help"}, window.MenuStrip1.Items.Cast(Of ToolStripItem)().Select(Function(item) item.Text))
        Assert.Equal({"Detect COM Port", "Start Comm...", "Finish Comm..."}, window.CommunicationToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)().Select(Function(item) item.Text))
        Assert.Equal({"Phase A", "Phase B", "Phase C"}, {window.lblPhaseAVoltage.Text, window.lblPhaseBVoltage.Text, window.lblPhaseCVoltage.Text})
        Assert.True(window.lblGeneratorType.Visible)
        Assert.NotNull(window.PictureBox1.Image)
        Assert.NotNull(window.Icon)
    End Sub

End Class
