/*
 * Main window and program entry: it takes a name and a category, and opens Form2 as a modal dialog
 * with a reference back to itself. The three public list boxes receive the added rows' name,
 * waight and cal.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace ccm
{
    // The main window: a name or a category to search for, and the lists that Form2 adds the
    // picked rows to.
    public class Form1 : Form
    {
        public TextBox textBox1;
        public ComboBox comboBox2;
        public ListBox listBox1;
        public ListBox listBox2;
        public ListBox listBox3;
        private Button button1;
        private Label label1;
        private Label label2;

        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            Application.Run(new Form1());
        }

        public Form1()
        {
            InitializeComponent();
        }

        private void button1_Click(object sender, EventArgs e)
        {
            // ShowDialog does not dispose the form, so using frees it after it closes.
            using (Form2 form2 = new Form2())
            {
                // Set before ShowDialog, which blocks until the dialog closes.
                form2.form1 = this;
                form2.ShowDialog(this);
            }
        }

        private void InitializeComponent()
        {
            label1 = new Label();
            textBox1 = new TextBox();
            label2 = new Label();
            comboBox2 = new ComboBox();
            button1 = new Button();
            listBox1 = new ListBox();
            listBox2 = new ListBox();
            listBox3 = new ListBox();
            SuspendLayout();
            // 
            // label1
            // 
            label1.AutoSize = true;
            label1.Location = new Point(12, 15);
            label1.Name = "label1";
            label1.Text = "名前";
            // 
            // textBox1
            // 
            textBox1.Location = new Point(60, 12);
            textBox1.Name = "textBox1";
            textBox1.Size = new Size(120, 19);
            textBox1.TabIndex = 0;
            // 
            // label2
            // 
            label2.AutoSize = true;
            label2.Location = new Point(12, 41);
            label2.Name = "label2";
            label2.Text = "分類";
            // 
            // comboBox2
            // 
            comboBox2.DropDownStyle = ComboBoxStyle.DropDownList;
            comboBox2.Items.AddRange(new object[] { "指定なし", "果物", "野菜" });
            comboBox2.Location = new Point(60, 38);
            comboBox2.Name = "comboBox2";
            comboBox2.SelectedIndex = 0;
            comboBox2.Size = new Size(120, 20);
            comboBox2.TabIndex = 1;
            // 
            // button1
            // 
            button1.Location = new Point(190, 36);
            button1.Name = "button1";
            button1.Size = new Size(70, 23);
            button1.TabIndex = 2;
            button1.Text = "検索";
            button1.UseVisualStyleBackColor = true;
            button1.Click += new EventHandler(button1_Click);
            // 
            // listBox1
            // 
            listBox1.Location = new Point(12, 70);
            listBox1.Name = "listBox1";
            listBox1.Size = new Size(120, 160);
            listBox1.TabIndex = 3;
            // 
            // listBox2
            // 
            listBox2.Location = new Point(138, 70);
            listBox2.Name = "listBox2";
            listBox2.Size = new Size(60, 160);
            listBox2.TabIndex = 4;
            // 
            // listBox3
            // 
            listBox3.Location = new Point(204, 70);
            listBox3.Name = "listBox3";
            listBox3.Size = new Size(60, 160);
            listBox3.TabIndex = 5;
            // 
            // Form1
            // 
            AcceptButton = button1;
            AutoScaleDimensions = new SizeF(6F, 12F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(276, 242);
            Controls.Add(listBox3);
            Controls.Add(listBox2);
            Controls.Add(listBox1);
            Controls.Add(button1);
            Controls.Add(comboBox2);
            Controls.Add(label2);
            Controls.Add(textBox1);
            Controls.Add(label1);
            Name = "Form1";
            Text = "食品検索";
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
