/*
 * A WinForms user control that shows the low eight bits of Value as a row of round lamps, lime
 * when a bit is set and dark green when it is clear. Setting Value calls Invalidate, and the Paint
 * handler redraws all eight lamps.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;

namespace Portanzeige
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public class Portanzeige : UserControl
    {
        public Portanzeige()
        {
            InitializeComponent();
        }

        private int int_Value;
        /// <summary>
        /// The port value 0 to 255. Bit n lights lamp n; bit 7 is the left lamp, bit 0 the right one.
        /// </summary>
        public int Value
        {
            get { return int_Value; }
            set { int_Value = value; Invalidate(); }
        }

        private void Portanzeige_Paint(object sender, PaintEventArgs e)
        {
            int B = Width / 8;
            // Each lamp gets a cell Width/8 pixels wide. Its diameter is the smaller of cell width
            // and height, less 4, but at least 2. At the default 160 by 20 size, B is 20 and D is
            // 16.
            int D = Math.Max(2, Math.Min(B, Height) - 4);
            e.Graphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            for (int n = 0; n < 8; n++)
            {
                // Bit n is drawn in cell 7 - n and centred in that cell, so bit 0 ends up at the
                // right.
                int X = (7 - n) * B + (B - D) / 2;
                int Y = (Height - D) / 2;
                Brush Farbe = (int_Value & (1 << n)) != 0 ? Brushes.Lime : Brushes.DarkGreen;
                e.Graphics.FillEllipse(Farbe, X, Y, D, D);
                e.Graphics.DrawEllipse(Pens.Black, X, Y, D, D);
            }
        }

        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                    components.Dispose();
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        private System.ComponentModel.IContainer components;

        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            SuspendLayout();
            AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 13.0f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            DoubleBuffered = true;
            Name = "Portanzeige";
            Size = new System.Drawing.Size(160, 20);
            Paint += Portanzeige_Paint;
            ResumeLayout(false);
        }
    }
}
