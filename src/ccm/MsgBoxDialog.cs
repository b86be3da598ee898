/*
 * Shows a message in a modal Form4, breaking the text every 13 characters for up to three lines.
 */
using System.Windows.Forms;

namespace ccm
{
    class MsgBoxDialog
    {
        public void show(string title, string str, int iconno)
        {
            Form4 frm = new Form4();

            frm.iconno = iconno;
            frm.Text = title;
            frm.StartPosition = FormStartPosition.CenterParent;
            // Text of 13 characters or fewer gets a leading line break.
            if (str.Length < 14)
            {
                str = str.Insert(0, "\r\n");
            }
            else if(str.Length > 13 && str.Length < 27)
            {
                str = str.Insert(13, "\r\n");
            }
            else if (str.Length > 26)
            {
                str = str.Insert(26, "\r\n");
                str = str.Insert(13, "\r\n");
            }

            frm.message = str;

            frm.ShowDialog();
            frm.Dispose();
        }
    }
}
