using System;
using Microsoft.VisualBasic;
using GrapeCity.ActiveReports;

namespace AccessLog_60._0
{
    internal static class ReportModule
    {
        static string RptLine;
        internal static void RunReports()
        {
            int ReportType;
            // Cleared up front so a caller sees true only when this run threw; any exception below
            // is logged and sets it instead of propagating.
            Globals.RunReportsError = false;
            try
            {
                ReportType = Globals.ReportType;
                // Only type 0 with subtype 0 or 1 opens a report; any other value falls through
                // and does nothing, leaving the error flag false.
                switch (ReportType)
                {
                    case 0:
                        {
                            switch (Globals.ReportSubType)
                            {
                                case 0:
                                    {
                                        // ReportInUse is indexed by type then subtype; when set, a
                                        // message is shown and no second preview opens.
                                        if (Globals.ReportInUse[Globals.ReportType, Globals.ReportSubType])
                                            Interaction.MsgBox("Report is already Open\r\nPlease Close", MsgBoxStyle.OkOnly, "Report Already Open");
                                        else
                                        {
                                            QueryReport1();
                                        }

                                        break;
                                    }
                                case 1:
                                    {
                                        if (Globals.ReportInUse[Globals.ReportType, Globals.ReportSubType])
                                            Interaction.MsgBox("Report is already Open\r\nPlease Close", MsgBoxStyle.OkOnly, "Report Already Open");
                                        else
                                        {
                                            QueryReport2();
                                        }

                                        break;
                                    }
                            }
                            break;
                        }
                }
            }
            catch (Exception ex)
            {
                Utilities.ExceptionLogger(ex);
                Globals.RunReportsError = true;
            }
        }

        public static void QueryReport1()
        {
            var rpt = new arQueryReport1();
            var frm = new frmPrintPreview();
            // The preview takes the main menu form's MDI parent, so it opens as a sibling window
            // inside the same container.
            frm.MdiParent = Globals.MainMenuForm.MdiParent;
            // The report is loaded into the viewer before Show, so the window opens already
            // holding it.
            frm.rptViewer.LoadDocument(rpt);
            frm.Show();
        }

        public static void QueryReport2()
        {
            var rpt = new arQueryReport2();
            var frm = new frmPrintPreview();
            frm.MdiParent = Globals.MainMenuForm.MdiParent;
            frm.rptViewer.LoadDocument(rpt);
            frm.Show();
        }
    }
}
