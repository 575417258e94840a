/*
 * A WinForms user control that draws a horizontal bar, filled blue from the left in proportion to
 * Value over Range, inside a black outline. Setting either property calls Invalidate, so the Paint
 * handler redraws the bar with the new fraction.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;

namespace Balkenanzeige
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public class Balkenanzeige : UserControl
    {
        public Balkenanzeige()
        {
            InitializeComponent();
        }

        private int int_Range = 100;
        /// <summary>The value that fills the whole bar.</summary>
        public int Range
        {
            get { return int_Range; }
            set { int_Range = value; Invalidate(); }
        }

        private int int_Value;
        /// <summary>The value the bar is filled to, from the left.</summary>
        public int Value
        {
            get { return int_Value; }
            set { int_Value = value; Invalidate(); }
        }

        private void Balkenanzeige_Paint(object sender, PaintEventArgs e)
        {
            double Anteil = 0;
            // A Range of zero or less leaves the bar empty and avoids dividing by zero. Otherwise
            // the fraction is clamped to 0..1, so Value 150 with Range 100 fills the whole bar and
            // a negative Value fills nothing.
            if (int_Range > 0)
                Anteil = Math.Max(0.0, Math.Min(1.0, (double)int_Value / int_Range));
            e.Graphics.FillRectangle(Brushes.Blue, 0, 0, (int)((Width - 1) * Anteil), Height - 1);
            // Width - 1 and Height - 1 keep the outline's right and bottom edges inside the client
            // area.
            e.Graphics.DrawRectangle(Pens.Black, 0, 0, Width - 1, Height - 1);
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
            Name = "Balkenanzeige";
            Size = new System.Drawing.Size(200, 20);
            Paint += Balkenanzeige_Paint;
            ResumeLayout(false);
        }
    }
}
