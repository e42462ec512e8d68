/*
 * Shows a small window with a multiline text box and a button; clicking the button replaces the
 * box's text with two lines.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace out2
{
    public partial class Form1 : Form
    {
        public static void Main()
        {
            Application.Run(new Form1());
        }

        private TextBox _TextBox1;
        private Button _Button1;
        private System.ComponentModel.IContainer components = null;

        internal virtual TextBox TextBox1
        {
            set
            {
                _TextBox1 = value;
            }

            get
            {
                return _TextBox1;
            }
        }

        internal virtual Button Button1
        {
            get
            {
                return _Button1;
            }

            set
            {
                // The Click handler moves from the old button to the new one, so assigning this
                // property (as InitializeComponent does) is what wires up Button1_Click.
                if (_Button1 != null)
                    _Button1.Click -= Button1_Click;
                _Button1 = value;
                if (_Button1 != null)
                    _Button1.Click += Button1_Click;
            }
        }

        public Form1()
        {
            InitializeComponent();
        }

        protected override void Dispose(bool disposing)
        {
            // The components container is released only when disposing is true, while base.Dispose
            // runs either way.
            if (disposing)
            {
                if (components != null)
                    components.Dispose();
            }
            base.Dispose(disposing);
        }

        // メモ : 以下のプロシージャは Windows フォーム デザイナで必要です。
        // Windows フォーム デザイナを使って変更できます。
        // コード エディタは使用しないでください。
        private void InitializeComponent()
        {
            TextBox1 = new TextBox();
            Button1 = new Button();
            SuspendLayout();
            //TextBox1
            TextBox1.Location = new System.Drawing.Point(8, 8);
            TextBox1.Multiline = true;
            TextBox1.Name = "TextBox1";
            TextBox1.Size = new System.Drawing.Size(136, 56);
            TextBox1.TabIndex = 0;
            TextBox1.Text = "TextBox1";
            //Button1
            Button1.Location = new System.Drawing.Point(152, 8);
            Button1.Name = "Button1";
            Button1.Size = new System.Drawing.Size(64, 24);
            Button1.TabIndex = 1;
            Button1.Text = "表示";
            //Form1
            AutoScaleBaseSize = new System.Drawing.Size(5, 12);
            ClientSize = new System.Drawing.Size(224, 69);
            Controls.AddRange(new Control[] { Button1, TextBox1 });
            Name = "Form1";
            Text = "Form1";
            ResumeLayout(false);
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            // vbCrLf inserts a carriage return and line feed, which the text box shows as a line
            // break because Multiline is set.
            TextBox1.Text = "我思う" + Constants.vbCrLf + "故に我あり";
        }

    }
}
