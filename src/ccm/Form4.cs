/*
 * Fixed-size dialog that, on Load, puts message into its label and the icons entry at iconno into
 * its picture. OK closes it with DialogResult.OK.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace ccm
{
    // The message dialog of MsgBoxDialog: the message under its title, the icon that iconno
    // picks, and OK.
    class Form4 : Form
    {
        public string message;
        public int iconno;
        /// <summary>
        /// Holds only one entry, so iconno must be 0 or Form4_Load throws.
        /// </summary>
        static readonly Icon[] icons = { SystemIcons.Error };

        private PictureBox pictureBox1;
        private Label label1;
        private Button button1;

        public Form4()
        {
            InitializeComponent();
        }

        /// <summary>
        /// message and iconno must be set before showing the form.
        /// </summary>
        private void Form4_Load(object sender, EventArgs e)
        {
            label1.Text = message;
            pictureBox1.Image = icons[iconno].ToBitmap();
        }

        private void InitializeComponent()
        {
            pictureBox1 = new PictureBox();
            label1 = new Label();
            button1 = new Button();
            SuspendLayout();
            // 
            // pictureBox1
            // 
            pictureBox1.Location = new Point(12, 12);
            pictureBox1.Name = "pictureBox1";
            pictureBox1.Size = new Size(32, 32);
            pictureBox1.TabStop = false;
            // 
            // label1
            // 
            label1.AutoSize = true;
            label1.Location = new Point(56, 12);
            label1.Name = "label1";
            // 
            // button1
            // 
            button1.DialogResult = DialogResult.OK;
            button1.Location = new Point(100, 80);
            button1.Name = "button1";
            button1.Size = new Size(75, 23);
            button1.TabIndex = 0;
            button1.Text = "OK";
            button1.UseVisualStyleBackColor = true;
            // 
            // Form4
            // 
            AcceptButton = button1;
            AutoScaleDimensions = new SizeF(6F, 12F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(274, 115);
            Controls.Add(button1);
            Controls.Add(label1);
            Controls.Add(pictureBox1);
            FormBorderStyle = FormBorderStyle.FixedDialog;
            MaximizeBox = false;
            MinimizeBox = false;
            Name = "Form4";
            Load += new EventHandler(Form4_Load);
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
