Imports TP62.My.MyProject

Public Class StartTests

    <Fact>
    Public Sub HauptfensterZeigtÜbersichtMitEigenerSchrift()
        UI.Ausführen(
            Sub()
                Hauptfenster()
                ' What other tests left goes, as the program does it.
                NeueÜbersicht()

                ' Mono reads the state back as Normal, so the window manager's maximized size is checked.
                Dim bis As Date = Now.AddSeconds(5)
                ' The loop keeps pumping messages for up to five seconds, until the window reaches
                ' the width of the working area.
                Do While Forms.frmHintergrund.Width < Screen.PrimaryScreen.WorkingArea.Width And Now < bis
                    Application.DoEvents()
                Loop
                Assert.True(Forms.frmHintergrund.Width >= Screen.PrimaryScreen.WorkingArea.Width)
                ' The overview must open as an MDI child of the main window.
                Assert.Same(Forms.frmHintergrund, Forms.frmÜbersicht.MdiParent)
                Assert.True(Forms.frmÜbersicht.Visible)
                Assert.True(Forms.frmÜbersicht.btnLesen.Visible)
                Assert.True(Forms.frmÜbersicht.lblNoData.Visible)

                Using bild As New Bitmap(Forms.frmÜbersicht.Width, Forms.frmÜbersicht.Height)
                    ' The paint handler is not public, so it is fetched by reflection and called
                    ' with a Graphics drawn onto a bitmap, which lets its output be read back.
                    Dim malen = GetType(TP62.frmÜbersicht).GetMethod("frmÜbersicht_Paint", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    malen.Invoke(Forms.frmÜbersicht, {Forms.frmÜbersicht, New PaintEventArgs(Graphics.FromImage(bild), New Rectangle(Point.Empty, bild.Size))})
                    ' The pixel near the top left corner must be Gainsboro, the colour the handler
                    ' paints there.
                    Assert.Equal(Color.Gainsboro.ToArgb, bild.GetPixel(5, 5).ToArgb)
                End Using
            End Sub)
    End Sub

End Class
