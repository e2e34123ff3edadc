using System;
using OpenTK.Graphics.OpenGL;

namespace Mex
{
    static class Module1
    {
        // Draws a disc of radius r about (x, y) as a 20-sided polygon, in the current colour and
        // polygon mode: filled, or its outline in line mode. These are the pins and pivots.
        public static void fp(double x, double y, double r)
        {
            int k, l = 20;
            double S;
            GL.Begin(BeginMode.Polygon);
            for (k = 0; k < l; k++)
            {
                S = (Math.PI * 2) / l * k;
                GL.Vertex2(x + r * Math.Cos(S), y + r * Math.Sin(S));
            }
            GL.End();
        }
    }
}
