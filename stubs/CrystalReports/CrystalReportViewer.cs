// Stand-in for CrystalDecisions.Windows.Forms.CrystalReportViewer (Crystal Reports runtime, not to be
// had here). It renders nothing: it shows which report file it was given and with which parameter
// values, so the form that hosts it opens and can be looked at.
using System;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;

namespace CrystalDecisions.Windows.Forms
{
    public class CrystalReportViewer : UserControl
    {
        private readonly TextBox text = new TextBox();
        private object reportSource;

        public CrystalReportViewer()
        {
            text.Multiline = true;
            text.ReadOnly = true;
            text.ScrollBars = ScrollBars.Both;
            text.Dock = DockStyle.Fill;
            text.BackColor = Color.White;
            Controls.Add(text);
        }

        /// <summary>A ReportDocument, or the path of a report file.</summary>
        public object ReportSource
        {
            get { return reportSource; }
            set
            {
                reportSource = value;
                text.Text = Describe(value);
                text.Select(0, 0);
            }
        }

        private static string Describe(object source)
        {
            if (source == null)
                return "";
            ReportDocument report = source as ReportDocument;
            if (report == null)
                return "Report: " + source;
            StringBuilder sb = new StringBuilder();
            sb.Append("Report: ").Append(report.FileName).Append("\r\n");
            foreach (var parameter in report.ParameterValues)
                sb.Append(parameter.Key).Append(" = ").Append(parameter.Value).Append("\r\n");
            sb.Append("\r\n(The Crystal Reports renderer is not available here; this stand-in shows the report and its parameters.)");
            return sb.ToString();
        }
    }
}
