/*
 * xUnit tests drive the real forms. Each test runs on a new STA thread, opens Form1, fills its
 * search fields and clicks search, while a polling timer finds the modal dialog that opens and
 * reads or clicks its controls. Results travel out through captured variables and are asserted
 * after the thread ends. Rows are sorted ordinally first, so the dialog's row order does not
 * matter. Parallel runs are off because tests share Application.OpenForms and ccm.db.
 */
using System;
using System.IO;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using ccm;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

public class SearchTests
{
    // What Form2 showed: its count box, its rows, and whether 追加 was enabled.
    class Shown
    {
        public string Count;
        public string[] Rows;
        public bool AddEnabled;
    }

    // Runs Steps on a thread of its own, where the forms' loops run.
    static void OnUiThread(Action steps)
    {
        Exception failure = null;
        var ui = new Thread(() =>
        {
            // An exception on this thread would not fail the test, so it is kept and rethrown on
            // the test thread.
            try { steps(); } catch (Exception e) { failure = e; }
            foreach (Form left in Application.OpenForms.Cast<Form>().ToArray()) left.Dispose();
        });
        // WinForms controls and modal loops need a single-threaded apartment.
        ui.SetApartmentState(ApartmentState.STA);
        ui.Start();
        // A dialog nobody closes would block forever; after 60 seconds the test fails instead.
        Assert.True(ui.Join(60000), "the forms did not return");
        if (failure != null) throw new Exception(failure.ToString());
    }

    // A modal dialog holds the thread until it closes: once a T shows, a timer hands it to answer.
    static void OnDialog<T>(Action<T> answer) where T : Form
    {
        // A Forms timer ticks through the message loop the modal dialog keeps pumping, so answer
        // runs on the UI thread.
        var waiting = new System.Windows.Forms.Timer { Interval = 100 };
        waiting.Tick += (s, e) =>
        {
            // Only a visible instance counts, so a form not yet shown is skipped until a later
            // tick.
            T shown = Application.OpenForms.OfType<T>().FirstOrDefault(f => f.Visible);
            if (shown == null) return;
            // Disposed before answer so it answers one dialog only.
            waiting.Dispose();
            answer(shown);
        };
        waiting.Start();
    }

    static Control Find(Control form, string name)
    {
        // An unknown name throws IndexOutOfRangeException and fails the test.
        return form.Controls.Find(name, true)[0];
    }

    // Searches from Form1 as a user does; pick runs on the shown Form2 and closes it.
    static Form1 Search(string name, int category, Action<Form2> pick)
    {
        var form1 = new Form1();
        form1.Show();
        form1.textBox1.Text = name;
        form1.comboBox2.SelectedIndex = category;
        // Armed before the click, because the click blocks until pick closes Form2.
        OnDialog(pick);
        ((Button)Find(form1, "button1")).PerformClick();
        return form1;
    }

    static Shown Results(string name, int category)
    {
        Shown shown = new Shown();
        OnUiThread(() => Search(name, category, form2 =>
        {
            shown.Count = Find(form2, "textBox1").Text;
            // Each row becomes its subitems joined by commas, such as "りんご,100,54".
            shown.Rows = ((ListView)Find(form2, "listView1")).Items.Cast<ListViewItem>()
                .Select(i => string.Join(",", i.SubItems.Cast<ListViewItem.ListViewSubItem>().Select(s => s.Text))).OrderBy(r => r, StringComparer.Ordinal).ToArray();
            shown.AddEnabled = Find(form2, "button1").Enabled;
            form2.Close();
        }));
        return shown;
    }

    [Fact]
    public void NameListsTheMatchingRowsAndTheirCount()
    {
        Shown shown = Results("ん", 2);
        Assert.Equal("3件です。", shown.Count);
        Assert.Equal(new[] { "にんじん,100,37", "みかん,100,46", "りんご,100,54" }, shown.Rows);
    }

    [Fact]
    public void CategoryWithoutANameListsItsRows()
    {
        Shown shown = Results("", 2);
        Assert.Equal("3件です。", shown.Count);
        Assert.Equal(new[] { "にんじん,100,37", "キャベツ,100,23", "トマト,100,19" }, shown.Rows);
    }

    [Fact]
    public void NeitherNameNorCategoryFindsNothing()
    {
        Shown shown = Results("", 0);
        Assert.Equal("0件です", shown.Count);
        Assert.Empty(shown.Rows);
        Assert.False(shown.AddEnabled);
    }

    [Fact]
    public void AddPutsTheSelectedRowsIntoTheListsAndCancelNothing()
    {
        string[][] lists = null;
        bool cancelled = false;
        OnUiThread(() =>
        {
            // The first search is closed with button2; the same form1, still holding "ん" and 0, is
            // searched again below.
            Form1 form1 = Search("ん", 0, form2 => ((Button)Find(form2, "button2")).PerformClick());
            // True only if nothing was added and no owned dialog stays open.
            cancelled = form1.listBox1.Items.Count == 0 && !form1.OwnedForms.Any(f => f.Visible);
            OnDialog<Form2>(form2 =>
            {
                // Selects every row except みかん, so the lists expect にんじん and りんご with 100, 37 and
                // 54.
                var rows = ((ListView)Find(form2, "listView1")).Items.Cast<ListViewItem>().Where(i => i.Text != "みかん");
                foreach (ListViewItem row in rows) row.Selected = true;
                ((Button)Find(form2, "button1")).PerformClick();
            });
            ((Button)Find(form1, "button1")).PerformClick();
            // Each list is sorted on its own, so the pairing across lists is not checked.
            lists = new[] { form1.listBox1, form1.listBox2, form1.listBox3 }
                .Select(l => l.Items.Cast<string>().OrderBy(s => s, StringComparer.Ordinal).ToArray()).ToArray();
        });
        Assert.True(cancelled);
        Assert.Equal(new[] { new[] { "にんじん", "りんご" }, new[] { "100", "100" }, new[] { "37", "54" } }, lists);
    }

    [Fact]
    public void FailingQueryShowsTheErrorMessage()
    {
        string db = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ccm.db");
        // The file exists, so seeding is skipped, and the query fails, giving -1.
        File.WriteAllText(db, "not a database, not a database, not a database");
        string title = null, message = null, count = null;
        try
        {
            OnUiThread(() =>
            {
                // Both timers poll at once, each for its own form type, so either dialog may come
                // first.
                OnDialog<Form4>(form4 =>
                {
                    title = form4.Text;
                    message = Find(form4, "label1").Text;
                    form4.Close();
                });
                Search("ん", 0, form2 =>
                {
                    count = Find(form2, "textBox1").Text;
                    form2.Close();
                });
            });
        }
        finally
        {
            // Deleted even on failure so later tests rebuild the file from masterdata.sql.
            File.Delete(db);
        }
        Assert.Equal("error", title);
        Assert.Equal("\r\n何かエラーが発生しました。", message);
        // Form2 still opens and shows the -1 from the failed query.
        Assert.Equal("-1件です。", count);
    }
}
