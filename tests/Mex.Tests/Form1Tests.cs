/*
 * Drives one shown Form1 per test through its keys and buttons, then checks its properties, its
 * private timer and pixels read back from the GL control. The constructor waits for two paints.
 * Press calls the control's key handler and waits for the paint it causes, so a following Pixel
 * call sees the new drawing. Answer closes the message boxes that Help and About open. Parallel
 * test runs are turned off for the assembly, so only one form pumps messages at a time.
 */
using System;
using System.Drawing;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Mex;
using OpenTK;
using OpenTK.Graphics.OpenGL;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

// The keys and buttons of Form1, shown as Main shows it.
public class Form1Tests : IDisposable
{
    /// <summary>
    /// These flags reach the form's private timer1 field, Control.OnKeyDown and the message box's
    /// private text field.
    /// </summary>
    const BindingFlags Hidden = BindingFlags.NonPublic | BindingFlags.Instance;
    static readonly Color Red = Color.FromArgb(255, 0, 0), Blue = Color.FromArgb(0, 0, 255), Green = Color.FromArgb(0, 255, 0),
        Background = Color.FromArgb(128, 128, 191);
    /// <summary>
    /// xUnit builds a new instance for each test, so every test starts from a fresh form, which
    /// Dispose releases.
    /// </summary>
    readonly Form1 f = new Form1();
    readonly GLControl gl;
    readonly Timer timer;
    bool painted;

    public Form1Tests()
    {
        gl = f.Controls.OfType<GLControl>().Single();
        timer = (Timer)typeof(Form1).GetField("timer1", Hidden).GetValue(f);
        gl.Paint += (s, e) => painted = true;
        f.Show();
        WaitForPaint();
        // Under Mono the first paint comes before the window is on screen, and its pixels are lost.
        gl.Invalidate();
        WaitForPaint();
    }

    void WaitForPaint()
    {
        // Pumps messages for up to 5 s; on timeout it returns quietly and leaves a missed paint to
        // the assertions.
        var sw = System.Diagnostics.Stopwatch.StartNew();
        while (!painted && sw.ElapsedMilliseconds < 5000) Application.DoEvents();
        painted = false;
    }

    public void Dispose() => f.Dispose();

    void Press(Keys key)
    {
        // Calling the protected OnKeyDown directly delivers the key without the control needing
        // keyboard focus.
        typeof(Control).GetMethod("OnKeyDown", Hidden).Invoke(gl, new object[] { new KeyEventArgs(key) });
        WaitForPaint();
    }

    // The colour that the last paint left at a point of the drawing's world window, x -20..150,
    // y -50..150.
    Color Pixel(double x, double y)
    {
        var view = new int[4];
        var rgb = new byte[3];
        // GL calls act on the current context, so this context is made current before the viewport
        // and pixels are read.
        gl.MakeCurrent();
        GL.GetInteger(GetPName.Viewport, view);
        // For example, (84.6, 23.8) maps to 104.6/170 ≈ 0.615 of the viewport width and 73.8/200 =
        // 0.369 of its height.
        GL.ReadPixels((int)((x + 20) / 170 * view[2]), (int)((y + 50) / 200 * view[3]), 1, 1, PixelFormat.Rgb, PixelType.UnsignedByte, rgb);
        return Color.FromArgb(rgb[0], rgb[1], rgb[2]);
    }

    Button Button(string text) => f.Controls.OfType<Button>().Single(b => b.Text == text);

    // Runs act and closes the message box that it opens; returns the box's text.
    static string Answer(Action act)
    {
        string said = null;
        // While act is blocked inside the modal box, that box's message loop keeps firing these
        // 200 ms ticks.
        var t = new Timer { Interval = 200 };
        t.Tick += (s, e) =>
        {
            // Until the box has opened, no modal form is found and the tick waits for the next
            // one.
            var box = Application.OpenForms.OfType<Form>().LastOrDefault(o => o.Modal);
            if (box == null) return;
            said = (string)box.GetType().GetField("msgbox_text", Hidden).GetValue(box);
            box.Close();
        };
        t.Start();
        act();
        t.Dispose();
        // Stays null if no box opened while act ran.
        return said;
    }

    [Fact]
    public void StartDrawsTheMechanismFilledAtAngleZero()
    {
        Assert.Equal("Demonstration of work OpenGL", f.Text);
        Assert.Equal(0, f.Angle);
        Assert.Equal(Background, Pixel(-10, 100));
        Assert.Equal(Green, Pixel(100, 2.5));
        Assert.Equal(Blue, Pixel(10, 60));
        Assert.Equal(Red, Pixel(84.6, 23.8));
        Assert.Equal(Color.FromArgb(255, 255, 255), Pixel(66, 41.5));
    }

    [Fact]
    public void SpaceRunsTheTimerAtHundredMillisecondsAndStopsIt()
    {
        // One Add lowers the interval by 10, which is why 100 is expected next.
        Press(Keys.Add);
        Press(Keys.Space);
        Assert.True(timer.Enabled);
        Assert.Equal(100, timer.Interval);
        var sw = System.Diagnostics.Stopwatch.StartNew();
        while (f.Angle < 2 && sw.ElapsedMilliseconds < 5000) Application.DoEvents();
        Assert.Equal(2, f.Angle);
        Press(Keys.Space);
        Assert.False(timer.Enabled);
    }

    [Fact]
    public void PageUpAndPageDownStepWrapAndRedraw()
    {
        // From 0, PageUp gives 19. PageDown then gives 20, where the red part is back at its
        // angle-0 place, and it wraps from 20 to 1.
        Press(Keys.PageUp);
        Assert.Equal(19, f.Angle);
        Assert.NotEqual(Red, Pixel(84.6, 23.8));
        Press(Keys.PageDown);
        Assert.Equal(20, f.Angle);
        Assert.Equal(Red, Pixel(84.6, 23.8));
        Press(Keys.PageDown);
        Assert.Equal(1, f.Angle);
        Assert.NotEqual(Red, Pixel(84.6, 23.8));
    }

    [Fact]
    public void PlusAndMinusChangeTheIntervalByTenNotBelowTen()
    {
        // Ten Adds would go past 10, but the floor holds the interval there. Subtract then raises
        // it by 10.
        for (int i = 0; i < 10; i++) Press(Keys.Add);
        Assert.Equal(10, timer.Interval);
        Press(Keys.Subtract);
        Assert.Equal(20, timer.Interval);
    }

    [Fact]
    public void F2DrawsOutlinesAndF1FillsAgain()
    {
        Press(Keys.F2);
        Assert.Equal(PolygonMode.Line, f.mode);
        // In line mode, only the outline of the blue part is drawn, so its inside shows the
        // background.
        Assert.Equal(Background, Pixel(10, 60));
        Press(Keys.F1);
        Assert.Equal(Blue, Pixel(10, 60));
    }

    [Fact]
    public void HelpShowsTheKeysAndGivesTheFocusBack()
    {
        // Focus is moved to the other button first, so gl.Focused shows that the click gave the
        // focus back.
        Button("About").Focus();
        Assert.Contains("'PageUp'", Answer(() => Button("Help").PerformClick()));
        Assert.True(gl.Focused);
    }

    [Fact]
    public void AboutShowsTheAuthorAndGivesTheFocusBack()
    {
        Button("Help").Focus();
        Assert.Contains("developed by", Answer(() => Button("About").PerformClick()));
        Assert.True(gl.Focused);
    }

    [Fact]
    public void ExitClosesTheWindow()
    {
        Button("E&xit").PerformClick();
        // Closing the main form disposes it.
        Assert.True(f.IsDisposed);
    }
}
