Imports LayerRayVer4VB01

Public Class StartTests

    <Fact>
    Public Sub StartLoadsEveryPictureAndRunsTheTitleClock()
        Using f As Form1 = Game.Start()
            ' Reflection collects every non-public instance PictureBox field of Form1, so the next
            ' assertions check that each one has an image loaded.
            Dim boxes = GetType(Form1).GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                Where(Function(fi) fi.FieldType Is GetType(PictureBox)).
                Select(Function(fi) DirectCast(fi.GetValue(f), PictureBox)).ToList()
            Assert.True(boxes.Count >= 390)
            Assert.All(boxes, Sub(b) Assert.NotNull(b.Image))
            Assert.True(DirectCast(Game.Get(f, "Timer1"), Timer).Enabled)

            Assert.Equal(-1200, Game.Int(f, "m_GameTime"))
            Dim canvas As Bitmap = Game.Canvas(f)
            ' Before any tick, this canvas pixel is fully transparent.
            Assert.Equal(0, canvas.GetPixel(700, 300).A)
            Game.Tick(f, 5)
            ' Five ticks move the clock from -1200 to -1195.
            Assert.Equal(-1195, Game.Int(f, "m_GameTime"))
            Assert.Same(canvas, f.BackgroundImage)
            ' The ticks draw into the same bitmap shown as the background, making this pixel
            ' opaque.
            Assert.Equal(255, canvas.GetPixel(700, 300).A)
        End Using
    End Sub

End Class
