/*
 * A WinForms control that shows a number as four LED digits side by side, thousands on the left.
 * Setting Value only stores the number. A timer started in the Load handler redraws all four
 * digits on each tick by splitting the stored value with integer division and remainder, so a new
 * value appears on the next tick. The timer property's setter moves the Tick handler whenever the
 * timer instance is replaced.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;
using LEDdisplay;

namespace Segmentanzeige
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public class Segmentanzeige : UserControl
    {
        public Segmentanzeige()
        {
            Load += Segmentanzeige_Load;
            InitializeComponent();
        }

        private int int_Value;
        public int Value
        {
            get { return int_Value; }
            // No redraw here; the LEDs pick up the new value on the next timer tick.
            set { int_Value = value; }
        }

        private void Segmentanzeige_Load(object sender, System.EventArgs e)
        {
            tmr_Impuls.Enabled = true;
        }

        /// <summary>
        /// For 4721 the steps give 4721/1000=4, rest 721, 721/100=7, rest 21, 21/10=2 and 21%10=1.
        /// Values above 9999 pass more than one digit to the thousands LED (12345 gives 12), and
        /// negative values give negative digits because the C# remainder keeps the sign.
        /// </summary>
        private void tmr_Impuls_Tick(object sender, System.EventArgs e)
        {
            int int_Rest;
            LED_Tausend.SetNumber(int_Value / 1000);
            int_Rest = int_Value % 1000;
            LED_Hundert.SetNumber(int_Rest / 100);
            int_Rest = int_Rest % 100;
            LED_Zehner.SetNumber(int_Rest / 10);
            LED_Einer.SetNumber(int_Rest % 10);
        }

        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                // The timer is created inside components, so disposing the container also disposes
                // the timer.
                if (disposing && components != null)
                    components.Dispose();
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        private System.ComponentModel.IContainer components;

        /// <summary>
        /// Places the four 40-pixel-wide LEDs at x 0, 40, 80 and 120.
        /// </summary>
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            LED_Tausend = new LEDdisplay.LED();
            LED_Hundert = new LEDdisplay.LED();
            LED_Zehner = new LEDdisplay.LED();
            LED_Einer = new LEDdisplay.LED();
            tmr_Impuls = new System.Windows.Forms.Timer(components);
            SuspendLayout();
            LED_Tausend.Location = new Point(0, 0);
            LED_Tausend.Name = "LED_Tausend";
            LED_Tausend.Size = new System.Drawing.Size(40, 56);
            LED_Tausend.TabIndex = 0;
            LED_Hundert.Location = new Point(40, 0);
            LED_Hundert.Name = "LED_Hundert";
            LED_Hundert.Size = new System.Drawing.Size(40, 56);
            LED_Hundert.TabIndex = 1;
            LED_Zehner.Location = new Point(80, 0);
            LED_Zehner.Name = "LED_Zehner";
            LED_Zehner.Size = new System.Drawing.Size(40, 56);
            LED_Zehner.TabIndex = 2;
            LED_Einer.Location = new Point(120, 0);
            LED_Einer.Name = "LED_Einer";
            LED_Einer.Size = new System.Drawing.Size(40, 56);
            LED_Einer.TabIndex = 3;
            AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 13.0f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            Controls.Add(LED_Tausend);
            Controls.Add(LED_Hundert);
            Controls.Add(LED_Zehner);
            Controls.Add(LED_Einer);
            Name = "Segmentanzeige";
            Size = new System.Drawing.Size(162, 56);
            ResumeLayout(false);
        }

        private LEDdisplay.LED _LED_Tausend;
        internal virtual LEDdisplay.LED LED_Tausend
        {
            get { return _LED_Tausend; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _LED_Tausend = value; }
        }

        private LEDdisplay.LED _LED_Hundert;
        internal virtual LEDdisplay.LED LED_Hundert
        {
            get { return _LED_Hundert; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _LED_Hundert = value; }
        }

        private LEDdisplay.LED _LED_Zehner;
        internal virtual LEDdisplay.LED LED_Zehner
        {
            get { return _LED_Zehner; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _LED_Zehner = value; }
        }

        private LEDdisplay.LED _LED_Einer;
        internal virtual LEDdisplay.LED LED_Einer
        {
            get { return _LED_Einer; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _LED_Einer = value; }
        }

        private System.Windows.Forms.Timer _tmr_Impuls;
        internal virtual System.Windows.Forms.Timer tmr_Impuls
        {
            get { return _tmr_Impuls; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // A delegate made from the same method compares equal, so the handler can be
                // removed from the old timer before it is attached to the new one, and ticks never
                // call it twice.
                System.EventHandler TickEventHandler = tmr_Impuls_Tick;
                if (_tmr_Impuls != null)
                    _tmr_Impuls.Tick -= TickEventHandler;
                _tmr_Impuls = value;
                if (_tmr_Impuls != null)
                    _tmr_Impuls.Tick += TickEventHandler;
            }
        }
    }
}
