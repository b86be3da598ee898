/*
 * Shows search results from the masterdata table and lets the user copy chosen rows back to form1.
 * On load it reads the search text and the selected category index from form1, queries through
 * DbControl, and fills the list view with name, weight and calorie columns. The add button appends
 * the selected rows to form1's three list boxes and closes the form. form1 must be assigned before
 * the form loads.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace ccm
{
    public class Form2 : Form
    {
        /// <summary>
        /// Owner form that is read on load and written by the add button, so it must be set before
        /// the form is shown.
        /// </summary>
        public Form1 form1;
        public string StrData;
        public int WhData;
        DbControl db;

        private IContainer components;
        private Button button1;
        private TextBox textBox1;
        private ListView listView1;
        private Button button2;

        public Form2()
        {
            InitializeComponent();
        }

        private void button1_Click(object sender, EventArgs e)
        {
            ListView.SelectedListViewItemCollection items = listView1.SelectedItems;
            // Each selected row adds one entry to each of form1's three list boxes, which keeps
            // the boxes aligned by index.
            foreach (ListViewItem item in items)
            {
                form1.listBox1.Items.Add(item.SubItems[0].Text);
                form1.listBox2.Items.Add(item.SubItems[1].Text);
                form1.listBox3.Items.Add(item.SubItems[2].Text);
            }
            Close();
        }

        private void Form2_Load(object sender, EventArgs e)
        {
            string strSql = "select * from masterdata";

            StrData = form1.textBox1.Text;
            WhData = form1.comboBox2.SelectedIndex;

            // Name text takes precedence over the category index. Empty text with index 0 means
            // there is no filter, so no query runs and adding is disabled.
            if (StrData != "")
            {
                // Single quotes are doubled for the SQL literal, so O'Neil becomes O''Neil inside
                // the LIKE pattern.
                strSql = strSql + " where name like '%" + StrData.Replace("'", "''") + "%'";
            }
            else if (WhData != 0)
            {
                strSql = strSql + " where ctno =  '" + string.Format("{0}", WhData) + "'";
            }
            else
            {
                textBox1.Text = "0件です";
                button1.Enabled = false;
                return;
            }

            db = new DbControl();
            // Returns the row count and fills db.name, db.waight and db.cal with the results. A
            // negative count signals failure.
            int intCount=db.ExecSqlSelect(strSql);

            textBox1.Text = string.Format("{0}件です。", intCount);

            if (intCount < 0)
            {
                MsgBoxDialog MsgDlg = new MsgBoxDialog();

                MsgDlg.show("error", "何かエラーが発生しました。", 0);
            }
            else
            {
                InitListView();
                for (int i = 0; i < intCount; i++)
                {
                    AddItemListView(db.name[i], db.waight[i], db.cal[i]);
                }
            }
        }

        /// <summary>
        /// Clears and re-adds the columns on each call. Ascending sorting orders the rows by the
        /// text of the name column.
        /// </summary>
        private void InitListView()
        {
            //ListViewの表示方法を指定
            listView1.View = View.Details;
            // ユーザーがヘッダをドラッグアンドドロップによって列の順序を変更することを許可します。
            listView1.AllowColumnReorder = true;
            // 行間に境界線を引く
            listView1.GridLines = true;
            //並び順
            listView1.Sorting = SortOrder.Ascending;
            //カラムを一旦クリア
            listView1.Columns.Clear();
            // カラムを追加
            listView1.Columns.Add("名前", 120, HorizontalAlignment.Left);
            listView1.Columns.Add("量目", 50, HorizontalAlignment.Left);
            listView1.Columns.Add("カロリー", 50, HorizontalAlignment.Left);

        }

        private void AddItemListView(string name, string weight, string calorie)
        {
            string[] row;
            row = new string[3];

            row[0] = name;
            row[1] = weight;
            row[2] = calorie;
            var lvi = new ListViewItem(row);
            //アイテムの追加
            listView1.Items.Add(lvi);
        }

        private void button2_Click(object sender, EventArgs e)
        {
            Close();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            ComponentResourceManager resources = new ComponentResourceManager(typeof(Form2));
            button1 = new Button();
            textBox1 = new TextBox();
            listView1 = new ListView();
            button2 = new Button();
            SuspendLayout();
            // 
            // button1
            // 
            button1.Location = new Point(114, 227);
            button1.Name = "button1";
            button1.Size = new Size(70, 23);
            button1.TabIndex = 0;
            button1.Text = "追加";
            button1.UseVisualStyleBackColor = true;
            button1.Click += new EventHandler(button1_Click);
            // 
            // textBox1
            // 
            textBox1.Location = new Point(23, 227);
            textBox1.Name = "textBox1";
            textBox1.Size = new Size(85, 19);
            textBox1.TabIndex = 1;
            // 
            // listView1
            // 
            listView1.Location = new Point(23, 13);
            listView1.Name = "listView1";
            listView1.Size = new Size(236, 208);
            listView1.TabIndex = 2;
            listView1.UseCompatibleStateImageBehavior = false;
            // 
            // button2
            // 
            button2.Location = new Point(190, 227);
            button2.Name = "button2";
            button2.Size = new Size(70, 23);
            button2.TabIndex = 3;
            button2.Text = "キャンセル";
            button2.UseVisualStyleBackColor = true;
            button2.Click += new EventHandler(button2_Click);
            // 
            // Form2
            // 
            AutoScaleDimensions = new SizeF(6F, 12F);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(284, 262);
            Controls.Add(button2);
            Controls.Add(listView1);
            Controls.Add(textBox1);
            Controls.Add(button1);
            Icon = (Icon)resources.GetObject("$this.Icon");
            Name = "Form2";
            Text = "検索結果";
            Load += new EventHandler(Form2_Load);
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
