// Stand-in for Excel, the host program that Form1 opens the list in. It is not a spreadsheet:
// OpenText reads the file's rows and, while the application is visible, shows them in a plain
// window. Closing that window raises WorkbookBeforeClose.
namespace Excel
{
    using System.Collections.Generic;
    using System.IO;
    using System.Windows.Forms;

    public enum XlTextQualifier
    {
        xlTextQualifierDoubleQuote = 1
    }

    public delegate void WorkbookBeforeCloseEventHandler(Workbook Wb, ref bool Cancel);

    public class Application
    {
        internal readonly List<Workbook> open = new List<Workbook>();

        public bool Visible { get; set; }

        public Workbooks Workbooks => new Workbooks(this);

        public event WorkbookBeforeCloseEventHandler WorkbookBeforeClose;

        /// <summary>
        /// Closes every open workbook without raising WorkbookBeforeClose.
        /// </summary>
        public void Quit()
        {
            foreach (Workbook wb in open.ToArray())
            {
                open.Remove(wb);
                wb.window?.Close();
            }
        }

        internal bool BeforeClose(Workbook wb)
        {
            bool cancel = false;
            WorkbookBeforeClose?.Invoke(wb, ref cancel);
            return cancel;
        }
    }

    public class Workbooks
    {
        private readonly Application app;

        internal Workbooks(Application app)
        {
            this.app = app;
        }

        public void OpenText(string Filename, object Origin = null, object StartRow = null, object DataType = null,
            XlTextQualifier TextQualifier = XlTextQualifier.xlTextQualifierDoubleQuote, object ConsecutiveDelimiter = null,
            object Tab = null, object Semicolon = null, object Comma = null)
        {
            app.open.Add(new Workbook(app, Filename, File.ReadAllLines(Filename)));
        }
    }

    public class Workbook
    {
        internal Form window;

        internal Workbook(Application app, string filename, string[] rows)
        {
            if (!app.Visible)
            {
                return;
            }
            var list = new ListBox { Dock = DockStyle.Fill };
            list.Items.AddRange(rows);
            window = new Form { Text = filename };
            window.Controls.Add(list);
            window.FormClosing += (sender, e) =>
            {
                if (app.open.Remove(this) && app.BeforeClose(this))
                {
                    e.Cancel = true;
                    app.open.Add(this);
                }
            };
            window.Show();
        }
    }
}
