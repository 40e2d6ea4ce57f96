/*
 * Holds one hour of a day column, with a full-hour panel and a half-hour panel. Appointments
 * starting in the hour are added to the matching panel. Their width is the parent column's
 * Larghezza divided by the overlap count from UCGiorno. The Inseriti counters, which UCGiorno also
 * increments for appointments that spill over from earlier hours, set how far right the first
 * appointment in a panel is shifted.
 */
using System.Windows;
using System.Windows.Controls;

namespace Memorandum.View
{
    /// <summary>
    /// Logica di interazione per UCOra.xaml
    /// </summary>
    public partial class UCOra : UserControl
    {
        public int AppuntamentiIncidentiOra { get; set; } = 0;
        public int AppuntamentiIncidentiMezzOra { get; set; }=0;
        public int InseritiOra { get; set; }
        public int InseritiMezzOra { get; set; }
        public int Ora { get; set; }
        public UCOra(int ora)
        {
            InitializeComponent();
            Ora = ora;
        }

        public void AggiungiAppuntamento(UCAppuntamento appuntamento, int maxapp)
        {
            // The code assumes the tree is StackPanel, then Grid, then UCGiorno. The casts throw
            // if the control is not inside a UCGiorno in that exact layout.
            StackPanel stackOre =(StackPanel)(this.Parent);
            Grid padregrid = (Grid)stackOre.Parent;
            UCGiorno ucgiorno =(UCGiorno)padregrid.Parent;
            // For example, Larghezza 527 with a maximum overlap of 2 gives a width of 263 after
            // truncation.
            int widthapp = (int)(ucgiorno.Larghezza/ maxapp);
            appuntamento.Width = widthapp;
            if (appuntamento.MinutiAppuntamento<30)
            {
                InseritiOra++;
                this.stackOra1.Children.Add(appuntamento);
                // Only the first child of the panel gets a left offset. One earlier appointment
                // spilling into the slot makes InseritiOra 2 here, giving 263×1. The bottom margin
                // set by UCAppuntamento is kept.
                if (this.stackOra1.Children.Count == 1)
                    appuntamento.Margin = new System.Windows.Thickness(widthapp*(InseritiOra-1), 0, 0, appuntamento.Margin.Bottom);
            }
            else
            {
                InseritiMezzOra++;
                this.stackOra2.Children.Add(appuntamento);
                if (this.stackOra2.Children.Count == 1)
                        appuntamento.Margin=new System.Windows.Thickness(widthapp * (InseritiMezzOra - 1), 0, 0, appuntamento.Margin.Bottom);

            }
        }

    }
}
