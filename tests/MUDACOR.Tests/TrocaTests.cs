/*
 * Reads the colour settings with acedGetCurrentColors before and after troca, which runs on its
 * own STA thread while an idle handler captures and closes its message box, then compares exact
 * values and the fields that must stay unchanged.
 */
using System;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using MUDACOR;
using Xunit;

public class TrocaTests
{
    /// <summary>TROCA shows its message, then sets the model background and every crosshair colour.</summary>
    [Fact]
    public void TrocaSetsBackgroundAndCrosshairsKeepingTheOtherColours()
    {
        var before = new AcColorSettings();
        Assert.True(Mudacor.acedGetCurrentColors(ref before));
        string shown = null;
        // The box is found by its type name and its private field msgbox_text is read through
        // reflection; closing it lets troca return, and until a box is open each idle pass does
        // nothing.
        EventHandler close = (s, e) =>
        {
            var box = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.GetType().Name == "MessageBoxForm");
            if (box == null) return;
            shown = (string)box.GetType().GetField("msgbox_text", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).GetValue(box);
            box.Close();
        };
        var thread = new Thread(() =>
        {
            Application.Idle += close;
            Mudacor.troca();
            Application.Idle -= close;
        });
        thread.SetApartmentState(ApartmentState.STA);
        thread.Start();
        // The timeout turns a box that never closes into a test failure instead of a hung run.
        Assert.True(thread.Join(TimeSpan.FromSeconds(60)), "TROCA did not finish");

        var after = new AcColorSettings();
        Mudacor.acedGetCurrentColors(ref after);
        Assert.Equal("ab", shown);
        Assert.Equal(5u, after.dwGfxModelBkColor);
        Assert.Equal(new uint[] { 0xFF, 0xFF, 0xFF, 0xFF, 0xFF },
            new[] { after.dwModelCrossHairColor, after.dwLayoutCrossHairColor, after.dwParallelCrossHairColor, after.dwPerspectiveCrossHairColor, after.dwBEditCrossHairColor });
        // The value is checked to be nonzero first, so the equality below cannot pass merely
        // because both reads gave zero.
        Assert.NotEqual(0u, before.dwGfxLayoutBkColor);
        Assert.Equal(before.dwGfxLayoutBkColor, after.dwGfxLayoutBkColor);
        Assert.Equal(before.dwTextForeColor, after.dwTextForeColor);
        Assert.Equal(before.nPerspectiveGridAxisLineTintXYZ, after.nPerspectiveGridAxisLineTintXYZ);
    }
}
