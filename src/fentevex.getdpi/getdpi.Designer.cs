using System;
using System.Runtime.CompilerServices;

namespace fentevex.getdpi
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class getdpi : global::System.Windows.Forms.Form
    {
        public bool failed;

        /// <summary>
        /// 必需的设计器变量。
        /// </summary>
        private global::System.ComponentModel.IContainer components;

        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Button1")]
        private global::System.Windows.Forms.Button _Button1;

        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Timer1")]
        private global::System.Windows.Forms.Timer _Timer1;

        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("dpiupdt")]
        private global::System.Windows.Forms.Timer _dpiupdt;

        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("wait_to_dispose")]
        private global::System.Windows.Forms.Timer _wait_to_dispose;

        [global::System.Diagnostics.DebuggerBrowsable(global::System.Diagnostics.DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("openappmgr")]
        private global::System.Windows.Forms.Timer _openappmgr;

        internal virtual global::System.Windows.Forms.Button Button1
        {
            [global::System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Button1;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(Button1_Click);
                var button = _Button1;
                if(button != null)
                {
                    button.Click -= value2;
                }

                _Button1 = value;
                button = _Button1;
                if(button != null)
                {
                    button.Click += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Timer Timer1
        {
            [global::System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _Timer1;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(Timer1_Tick);
                var timer = _Timer1;
                if(timer != null)
                {
                    timer.Tick -= value2;
                }

                _Timer1 = value;
                timer = _Timer1;
                if(timer != null)
                {
                    timer.Tick += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Timer dpiupdt
        {
            [global::System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _dpiupdt;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(dpiupdt_Tick);
                var timer = _dpiupdt;
                if(timer != null)
                {
                    timer.Tick -= value2;
                }

                _dpiupdt = value;
                timer = _dpiupdt;
                if(timer != null)
                {
                    timer.Tick += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Timer wait_to_dispose
        {
            [global::System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _wait_to_dispose;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(wait_to_dispose_Tick);
                var timer = _wait_to_dispose;
                if(timer != null)
                {
                    timer.Tick -= value2;
                }

                _wait_to_dispose = value;
                timer = _wait_to_dispose;
                if(timer != null)
                {
                    timer.Tick += value2;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Timer openappmgr
        {
            [global::System.Diagnostics.DebuggerNonUserCode]
            get
            {
                return _openappmgr;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var value2 = new EventHandler(openappmgr_Tick);
                var timer = _openappmgr;
                if(timer != null)
                {
                    timer.Tick -= value2;
                }

                _openappmgr = value;
                timer = _openappmgr;
                if(timer != null)
                {
                    timer.Tick += value2;
                }
            }
        }

        [global::System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if(disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        // 注意: 以下过程是 Windows 窗体设计器所必需的
        // 可以使用 Windows 窗体设计器修改它。  
        // 不要使用代码编辑器修改它。
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            Button1 = new System.Windows.Forms.Button();
            Timer1 = new System.Windows.Forms.Timer(components);
            dpiupdt = new System.Windows.Forms.Timer(components);
            wait_to_dispose = new System.Windows.Forms.Timer(components);
            openappmgr = new System.Windows.Forms.Timer(components);
            SuspendLayout();
            // 
            // Button1
            // 
            Button1.Font = new System.Drawing.Font("微软雅黑", (float)12d, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            Button1.Location = new System.Drawing.Point(21, 23);
            Button1.Name = "Button1";
            Button1.Size = new System.Drawing.Size(100, 100);
            Button1.TabIndex = 0;
            Button1.Text = "Button1";
            Button1.UseVisualStyleBackColor = true;
            // 
            // Timer1
            // 
            Timer1.Enabled = true;
            // 
            // dpiupdt
            // 
            dpiupdt.Interval = 1;
            // 
            // openappmgr
            // 
            openappmgr.Enabled = true;
            openappmgr.Interval = 1;
            // 
            // getdpi
            // 
            AutoScaleDimensions = new System.Drawing.SizeF((float)96f, (float)96f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            ClientSize = new System.Drawing.Size(284, 261);
            Controls.Add(Button1);
            Name = "getdpi";
            Opacity = (double)0d;
            ResumeLayout(false);
        }
    }
}
