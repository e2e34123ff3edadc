/*
 * Animates a planar linkage with OpenGL inside a WinForms form: a crank turning about (15,25)
 * drives a slider through a connecting rod, and a rocker pivoting at (90,45) drives a block along
 * the top through a link. The integer step Angle is the only animation state. The key handler and
 * the timer change it, and Paint rebuilds every position from it each frame. Resize sets up the
 * orthographic world units that Paint's vertices are written in. F1/F2 switch between filled and
 * outline drawing. The buttons show dialogs and then hand focus back to the GL control so keys
 * keep reaching it.
 */
using System;
using System.Windows.Forms;
using OpenTK;
using OpenTK.Graphics;
using OpenTK.Graphics.OpenGL;

namespace Mex
{
    public partial class Form1 : Form
    {
        static public float AngleDl = 5.0F ;

        /// <summary>
        /// AngleX and AngleY serve as scratch values inside Paint; after a frame they hold the
        /// crank pin offset from the crank centre (15,25).
        /// </summary>
        public double AngleX;

        public double AngleY;

        /// <summary>
        /// Crank step in the range 0..20; each step is π/10 (18°), so 20 steps make one full turn,
        /// and 0 and 20 draw the same frame.
        /// </summary>
        public int Angle;

        /// <summary>
        /// Starts with the crank pin straight up (AngleR = π/2) and filled polygons.
        /// </summary>
        public Form1()  {
        InitializeComponent();
            Angle = 0;
            mode = PolygonMode.Fill;
        }

        /// <summary>
        /// Reruns on every size change so the viewport tracks the control; Invalidate then forces a
        /// repaint with the new mapping.
        /// </summary>
        private void glControl1_Resize(object sender, EventArgs e)
        {
            GL.Viewport(0, 0, glControl1.Width, glControl1.Height);
            GL.MatrixMode(MatrixMode.Projection);
            GL.LoadIdentity();
            // World window x −20..150, y −50..150, stretched over the whole viewport with no
            // aspect correction; every vertex in Paint uses these units.
            GL.Ortho(-20, 150, -50, 150, -10, 10);
            // Leaves modelview current, because Paint's LoadIdentity assumes it; with projection
            // still current, that call would wipe the Ortho setup.
            GL.MatrixMode(MatrixMode.Modelview);
            glControl1.Invalidate();
        }
 
        /// <summary>
        /// Draws one complete frame from Angle and mode alone: solves the slider position, derives
        /// the rocker swing, draws frame, base, crank, slider, rocker, links and joints in that
        /// order, then swaps buffers.
        /// </summary>
        private void Paint()
        {
            GL.ClearColor(0.5f, 0.5f, 0.75f, 1.0f);
            GL.Clear(ClearBufferMask.ColorBufferBit | ClearBufferMask.DepthBufferBit);
            //Mex //
            double y, p;
            // Resets modelview each frame so no transform accumulates between frames.
            GL.LoadIdentity();
            GL.PolygonMode(MaterialFace.FrontAndBack, mode);
            y = 15.0;
            double AngleD;
            double AngleR;
            // Crank angle in radians, offset by π/2 so that Angle 0 puts the pin straight up; e.g.
            // Angle 5 gives π.
            AngleR = (Math.PI / 10) * Angle + Math.PI / 2;
            AngleX = y * Math.Cos(AngleR);
            AngleY = y * Math.Sin(AngleR);
            double AngleZ;
            double D = 70;
            double X, Y, A;
            int l, s;
            double Y0 = 15.0;
            double Q;
            // Discriminant of p² − 2·Y0·cosθ·p + Y0² − D² = 0, the law of cosines for crank radius
            // Y0 = 15 and rod length D = 70; it is at least D² − Y0² = 4675, so the square root
            // below is always taken.
            Q = (Y0 * Y0) * Math.Cos(AngleR) * Math.Cos(AngleR) - (Y0 * Y0 - D * D);
            if (Q >= 0)
            {
                Q = Math.Pow(Q, 0.5);
            };
            double S;
            int k;
            double Z, Z1;
            double val1 = Y0 * Math.Cos(AngleR) + Q;
            Z1 = Y0 * Math.Cos(AngleR) - Q;
            // val1 − Z1 = 2Q ≥ 0, so p is the +Q root, the slider's distance from the crank
            // centre: Angle 0 gives √4675 ≈ 68.37, Angle 5 gives −15 + 70 = 55, Angle 15 gives 15
            // + 70 = 85.
            if (val1 > Z1) { p = val1; }
            else
            {
                p = Z1;
            }
            // End Mex //
            // Mex //
            if (mode == PolygonMode.Line)
            {
                GL.Color3(0.0, 0.0, 0.0);
            }
            else
            {
                GL.Color3(0.0, 0.0, 1.0);
            }
            // Blue frame: a thin top bar plus two polygons forming the left and right bodies.
            GL.Begin(BeginMode.Quads);
            GL.Vertex2(15, 77);
            GL.Vertex2(60, 77);
            GL.Vertex2(60, 73);
            GL.Vertex2(15, 73);
            GL.End();
            GL.Begin(BeginMode.Polygon);
            GL.Vertex2(5, 5);
            GL.Vertex2(5, 80);
            GL.Vertex2(20, 80);
            GL.Vertex2(20, 65);
            GL.Vertex2(55, 65);
            GL.Vertex2(55, 15);
            GL.Vertex2(30, 15);
            GL.Vertex2(30, 5);
            GL.End();
            GL.Begin(BeginMode.Polygon);
            GL.Vertex2(55, 15);
            GL.Vertex2(55, 80);
            GL.Vertex2(70, 80);
            GL.Vertex2(70, 65);
            GL.Vertex2(95, 50);

            GL.Vertex2(105, 15);
            GL.End();
            if (mode == PolygonMode.Line)
            {
                GL.Color3(0.0, 0.0, 0.0);
            }
            else
            {
                GL.Color3(0.0, 1.0, 0.0);
            }
            // Green base: eight vertices make two quads, one strip along y 0..5 and a raised ledge
            // at y 5..15.
            GL.Begin(BeginMode.Quads);
            GL.Vertex2(0, 0);
            GL.Vertex2(0, 5);
            GL.Vertex2(130, 5);
            GL.Vertex2(130, 0);
            GL.Vertex2(30, 5);
            GL.Vertex2(30, 15);
            GL.Vertex2(125, 15);
            GL.Vertex2(125, 5);
            GL.End();
            // End Mex //
            // Mex //
            D = (Math.PI / 10) * Angle;
            l = 20;
            // Crank stand, still drawn in the base colour: legs from (5,5) and (25,5) joined by a
            // half circle of radius 5 over (15,25).
            GL.Begin(BeginMode.Polygon);
            GL.Vertex2(5, 5);
            GL.Vertex2(10, 25);
            X = 5;
            // k runs from 10 down to 0, so S goes π → 0 and the 11 arc points trace from (10,25)
            // over the top to (20,25).
            for (k = l / 2; k >= 0; k--)
            {
                S = (Math.PI * 2) / l * k;
                GL.Vertex2(X * Math.Cos(S) + 15, X * Math.Sin(S) + 25);
            }
            GL.Vertex2(20, 25);
            GL.Vertex2(25, 5);
            GL.End();
            GL.Color3(0.0, 0.0, 0.0);
            D = (Math.PI / 10) * Angle;
            // Black crank arm: hub half-width 3.5 at D and D+π, tip at distance 15 along D+π/2.
            GL.Begin(BeginMode.Polygon);
            {
                A = 3.5;
                AngleX = A * Math.Cos(D);
                AngleY = A * Math.Sin(D);
                GL.Vertex2(15 + AngleX, 25 + AngleY);
                // √(15² + 2.5²) ≈ 15.21, at D + atan2(15, 2.5) ≈ D + 80.54°, i.e. 2.5 to one side
                // of the arm axis.
                A = Math.Pow(15 * 15 + 2.5 * 2.5, 0.5);
                AngleZ = D + Math.Atan2(15, 15.0 / 6);
                AngleX = A * Math.Cos(AngleZ);
                AngleY = A * Math.Sin(AngleZ);
                GL.Vertex2(15 + AngleX, 25 + AngleY);
                A = Math.Pow(15 * 15 + 2.5 * 2.5, 0.5);
                // Adds 2·atan2(2.5, 15) ≈ 18.92°, giving ≈ D + 99.46°, the mirror corner 2.5 to
                // the other side.
                AngleZ = D + Math.Atan2(15, 15.0 / 6) +
                     2 * Math.Atan2(5.0 / 2, 15);
                AngleX = A * Math.Cos(AngleZ);
                AngleY = A * Math.Sin(AngleZ);
                GL.Vertex2(15 + AngleX, 25 + AngleY);
                A = 3.5;
                AngleZ = D + Math.PI;
                AngleX = A * Math.Cos(AngleZ);
                AngleY = A * Math.Sin(AngleZ);
                GL.Vertex2(15 + AngleX, 25 + AngleY);
            }
            GL.End();
            {
                // Crank pin at radius 15 and angle D + π/2, which equals AngleR, so it matches the
                // crank position p was solved for.
                A = 15;
                AngleZ = D + Math.PI / 2;
                AngleX = A * Math.Cos(AngleZ);
                AngleY = A * Math.Sin(AngleZ);
                Module1.fp(15 + AngleX, 25 + AngleY, 2.5);
                Module1.fp(15, 25, 3.5);
            }
            Z = 0;
            Q = 0;
            // Q (now rocker angle in degrees) and Z (block shift) follow a triangle wave over one
            // turn: Angle 0→5→15→20 gives Q 0→20→−20→0 and Z 0→−10→10→0, with Q = −2Z throughout;
            // Angle outside 0..20 leaves both 0.
            if ((Angle >= 0) && (Angle <= 05))
            {
                Z = Angle * -2;
                Q = Angle * 4;
            }
            if ((Angle > 05) && (Angle <= 15))
            {
                Z = (Angle - 10) * 2;
                Q = (10 - Angle) * 4;
            }
            if ((Angle > 15) && (Angle <= 20))
            {
                Z = (20 - Angle) * 2;
                Q = (Angle - 20) * 4;
            }
            // Black top block, x 30..45 shifted by Z; its centre 37.5 + Z is the link pin used
            // later.
            GL.Begin(BeginMode.Quads);
            GL.Vertex2(45 + Z, 70);
            GL.Vertex2(45 + Z, 80);
            GL.Vertex2(30 + Z, 80);
            GL.Vertex2(30 + Z, 70);
            GL.End();
            // Slider body outline, every x offset relative to the rod pin at 15 + p, so the whole
            // shape moves with the crank.
            GL.Begin(BeginMode.Polygon);
            GL.Vertex2(15 + p - 40, 15);
            GL.Vertex2(15 + p - 40, 47.5);
            GL.Vertex2(15 + p - 39, 48);
            GL.Vertex2(15 + p - 38, 48.2);
            GL.Vertex2(15 + p - 37, 48);
            GL.Vertex2(15 + p - 35, 47.4);
            GL.Vertex2(15 + p - 33, 44);
            GL.Vertex2(15 + p - 30, 42);
            GL.Vertex2(15 + p - 24, 39.5);
            GL.Vertex2(15 + p - 18, 38);
            GL.Vertex2(15 + p - 10, 35);
            GL.Vertex2(15 + p - 5, 34);
            GL.Vertex2(15 + p - 3, 33);
            GL.Vertex2(15 + p - 2, 32.5);
            GL.Vertex2(15 + p, 31);
            GL.Vertex2(15 + p + 4, 28);
            GL.Vertex2(15 + p + 5, 25);
            GL.Vertex2(15 + p + 5, 15);
            GL.End();
            if (mode == PolygonMode.Line)
            {
                GL.Color3(0.0, 0.0, 0.0);
            }
            else
            {
                GL.Color3(1.0, 1.0, 1.0);
            }
            // The rocker arm end sits at radius 20, angle Q + 190°, about the pivot (90, 45). The
            // same point is recomputed twice further down and must stay in step with it.
            X = 20 * Math.Cos(Q * Math.PI / 180 + Math.PI + (10 * Math.PI) / 180);
            Y = 20 * Math.Sin(Q * Math.PI / 180 + Math.PI + (10 * Math.PI) / 180);
            Module1.fp(90 + X, 45 + Y, 5);
            GL.Color3(0.0, 0.0, 0.0);
            // Rocker top point: radius 35 at Q + 90° about the pivot, the same point the red link
            // attaches to below.
            X = 35 * Math.Cos(Q * Math.PI / 180 + Math.PI / 2);
            Y = 35 * Math.Sin(Q * Math.PI / 180 + Math.PI / 2);
            Module1.fp(90 + X, 45 + Y, 3);
            X = 20 * Math.Cos(Q * Math.PI / 180 + Math.PI + (10 * Math.PI) / 180);
            Y = 20 * Math.Sin(Q * Math.PI / 180 + Math.PI + (10 * Math.PI) / 180);
            Module1.fp(90 + X, 45 + Y, 3.5);
            // Lower rocker arm: from the arm end near Q + 181°, out to radius 22 at Q + 195°,
            // around the pivot, back to radius 7 at Q + 130°.
            GL.Begin(BeginMode.Polygon);
            AngleZ = 20 * Math.Cos(Q * Math.PI / 180 + Math.PI + Math.PI / 180);
            AngleD = 20 * Math.Sin(Q * Math.PI / 180 + Math.PI + Math.PI / 180);
            GL.Vertex2(90 + AngleZ, 45 + AngleD);
            AngleZ = 22 * Math.Cos(Q * Math.PI / 180 + Math.PI + ((15 * Math.PI) / 180));
            AngleD = 22 * Math.Sin(Q * Math.PI / 180 + Math.PI + ((15 * Math.PI) / 180));
            GL.Vertex2(90 + AngleZ, 45 + AngleD);
            // Twelve points at radius 8, angles Q + 310° to Q + 420° in 10° steps, i.e. Q − 50°
            // round to Q + 60° past the pivot.
            for (s = 0; s <= 11; s++)
            {
                AngleZ = 8 * Math.Cos(Q * Math.PI / 180 + Math.PI +
                 (130 + 10 * s) * Math.PI / 180);
                AngleD = 8 * Math.Sin(Q * Math.PI / 180 + Math.PI +
                 (130 + 10 * s) * Math.PI / 180);
                GL.Vertex2(90 + AngleZ, 45 + AngleD);
            }
            AngleZ = 7 * Math.Cos(Q * Math.PI / 180 + (130 * Math.PI) / 180);
            AngleD = 7 * Math.Sin(Q * Math.PI / 180 + (130 * Math.PI) / 180);
            GL.Vertex2(90 + AngleZ, 45 + AngleD);
            GL.End();
            // Upper rocker arm, a tapered wedge from near the pivot out to radius 35 between Q +
            // 85° and Q + 95°.
            GL.Begin(BeginMode.Polygon);
            AngleZ = 8 * Math.Cos(Q * Math.PI / 180 + (60 * Math.PI / 180));
            AngleD = 8 * Math.Sin(Q * Math.PI / 180 + (60 * Math.PI / 180));
            GL.Vertex2(90 + AngleZ, 45 + AngleD);
            AngleZ = 35 * Math.Cos(Q * Math.PI / 180 + (85 * Math.PI) / 180);
            AngleD = 35 * Math.Sin(Q * Math.PI / 180 + (85 * Math.PI) / 180);
            GL.Vertex2(90 + AngleZ, 45 + AngleD);
            AngleZ = 35 * Math.Cos(Q * Math.PI / 180 + (95 * Math.PI) / 180);
            AngleD = 35 * Math.Sin(Q * Math.PI / 180 + (95 * Math.PI) / 180);
            GL.Vertex2(90 + AngleZ, 45 + AngleD);
            AngleZ = 7 * Math.Cos(Q * Math.PI / 180 + (130 * Math.PI) / 180);
            AngleD = 7 * Math.Sin(Q * Math.PI / 180 + (130 * Math.PI) / 180);
            GL.Vertex2(90 + AngleZ, 45 + AngleD);
            GL.End();
            if (mode == PolygonMode.Line)
            {
                GL.Color3(0.0, 0.0, 0.0);
            }
            else GL.Color3(1.0, 0.0, 0.0);
            // Mex //
            GL.Begin(BeginMode.Polygon);
            // Red link, 3 units thick: from radii 36.5 and 33.5 on the rocker's Q + 90° line to y
            // 73.5..76.5 at the block centre.
            X = (36.5) * Math.Cos(Q * Math.PI / 180 + Math.PI / 2);
            Y = (36.5) * Math.Sin(Q * Math.PI / 180 + Math.PI / 2);
            GL.Vertex2(90 + X, 45 + Y);
            X = (33.5) * Math.Cos(Q * Math.PI / 180 + Math.PI / 2);
            Y = (33.5) * Math.Sin(Q * Math.PI / 180 + Math.PI / 2);
            GL.Vertex2(90 + X, 45 + Y);
            GL.Vertex2(37.5 + Z, 73.5);
            GL.Vertex2(37.5 + Z, 76.5);
            GL.End();
            Module1.fp(37.5 + Z, 75, 2.5);
            X = (35) * Math.Cos(Q * Math.PI / 180 + Math.PI / 2);
            Y = (35) * Math.Sin(Q * Math.PI / 180 + Math.PI / 2);
            Module1.fp(90 + X, 45 + Y, 2.5);
            GL.Begin(BeginMode.Polygon);
            // AngleX/AngleY still hold the crank pin from the crank block above, because later code
            // writes only AngleZ/AngleD and X/Y. Assigning AngleX or AngleY between there and here
            // would detach the connecting rod from the pin.
            GL.Vertex2(15 + AngleX, 25 + AngleY + 1);
            // Slider pin at (15 + p, 25); the rod is 2 units thick, y ± 1 at each end.
            GL.Vertex2(15 + p, 26);
            GL.Vertex2(15 + p, 24);
            GL.Vertex2(15 + AngleX, 25 + AngleY - 1);
            GL.End();
            Module1.fp(15 + p, 25, 2.5);
            Module1.fp(15 + AngleX, 25 + AngleY, 2.5);
            // End Mex //
            // Mex //
            if (mode == PolygonMode.Line)
            {
                GL.Color3(0.0, 0.0, 0.0);
            }
            else
            {
                GL.Color3(1.0, 1.0, 1.0);
            }
            {
                // One last call with third argument 1 at each joint point drawn above: both fixed
                // pivots, the rocker end and top, the slider pin, the crank pin and the block pin.
                Module1.fp(90, 45, 1);
                Module1.fp(15, 25, 1);
                X = 20 * Math.Cos(Q * Math.PI / 180 + Math.PI + (10 * Math.PI) / 180);
                Y = 20 * Math.Sin(Q * Math.PI / 180 + Math.PI + (10 * Math.PI) / 180);
                Module1.fp(90 + X, 45 + Y, 1);
                X = 35 * Math.Cos(Q * Math.PI / 180 + Math.PI / 2);
                Y = 35 * Math.Sin(Q * Math.PI / 180 + Math.PI / 2);
                Module1.fp(90 + X, 45 + Y, 1);
                Module1.fp(15 + p, 25, 1);
                Module1.fp(15 + AngleX, 25 + AngleY, 1);
                Module1.fp(37.5 + Z, 75, 1);
            }
            // Finish waits for all queued GL work before SwapBuffers presents the back buffer.
            GL.Flush();
            GL.Finish();
            glControl1.SwapBuffers();
            // End Mex //
        }

        private void glControl1_Paint(object sender, PaintEventArgs e)
        {
            // Repaints triggered by Invalidate arrive here.
            Paint();
        }

        private void glControl1_KeyDown(object sender, KeyEventArgs e)
        {
            switch (e.KeyCode)
            {
                case Keys.Space:
                    // Every Space press also resets the interval to 100 ms, dropping any speed set
                    // with +/−.
                    timer1.Interval = 100; if (timer1.Enabled) timer1.Enabled = false;
                    else timer1.Enabled = true;
                    break;
                case Keys.PageUp:
                    // Wraps before stepping back, so from 0 the next value is 19 and Angle stays
                    // in 0..19.
                    if (Angle == 0) Angle = 20; Angle--;
                    break;
                case Keys.PageDown:
                    // Wraps before stepping forward, so from 20 the next value is 1 and Angle
                    // stays in 1..20.
                    if (Angle == 20) Angle = 0; Angle++;
                    break;
                case Keys.Add:
                    // Steps of 10 ms never take the interval below 10; Subtract has no upper
                    // bound.
                    if (timer1.Interval > 10)
                        timer1.Interval -= 10;
                    break;
                case Keys.Subtract:
                    timer1.Interval += 10;
                    break;
                case Keys.F1:
                    mode = PolygonMode.Fill;
                    break;
                case Keys.F2:
                    mode = PolygonMode.Line;
                    break;
            }
            // Runs for any key, handled or not, so each press redraws the frame.
            glControl1.Invalidate();
        }

        private void timer1_Tick(object sender, EventArgs e)
        {
            // Same forward wrap as PageDown: one tick is one 18° crank step.
            if (Angle == 20) Angle = 0; Angle++;
            // Draws at once rather than through Invalidate, so each tick shows its own frame.
            Paint();
        }

        private void button2_Click(object sender, EventArgs e)
        {
            MessageBox.Show("The program was developed by Doe J.A.\n" +
                "The additional information j.doe@mail.example", "About", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            // Hands focus back so arrow and function keys reach glControl1_KeyDown again.
            glControl1.Focus();
        }

        private void button3_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void button1_Click(object sender, EventArgs e)
        {
            MessageBox.Show("'Spase' - Demonstration \n" +
                "'PageUp' - Movement on the hour\n"
                + "'PageDown' - Movement against the hour\n"
                + "'+' - To increase speed \n"
                + "'-' - To slow down speed"
                , "Help", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
            glControl1.Focus();
        }
    }
}
