/*
 * Represents one hour row of a day view, split into two bands: the first for appointments starting
 * before minute 30, the second for those from minute 30 on. Clicks on a band, drops onto a band,
 * and clicks or completed drags on placed appointments are all re-raised as this control's own
 * events. The hour and the band's minutes are combined into a TimeSpan. The row finds its day by
 * walking up from its StackPanel parent through a Grid to a UCGiorno, which supplies the date and
 * the width to share among appointments. InseritiOra and InseritiMezzOra count how many
 * appointments were placed in each band.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Agenda.View
{
    /// <summary>
    /// Logica di interazione per UCOra.xaml
    /// </summary>
    public partial class UCOra : UserControl
    {
        public int AppuntamentiIncidentiOra { get; set; }
        public int AppuntamentiIncidentiMezzOra { get; set; }
        public int Ora { get; set; }
        public int InseritiOra { get; set; }
        public int InseritiMezzOra { get; set; }
        /// <summary>
        /// Wires mouse-up, drag-enter and drop on both borders: borderOra1 stands for minute 0 of
        /// the hour, borderOra2 for minute 30.
        /// </summary>
        public UCOra(int ora)
        {
            InitializeComponent();
            borderOra1.MouseUp += stackOra1_MouseUp;
            borderOra2.MouseUp += stackOra2_MouseUp;
            borderOra1.DragEnter += stackOra1_DragEnter;
            borderOra2.DragEnter += stackOra2_DragEnter;
            borderOra1.Drop += stackOra1_Drop;
            borderOra2.Drop += stackOra2_Drop;
            Ora = ora;
            this.AllowDrop = true;
        }
        private EventHandler<AppuntamentoEventArgs> DragCompletedEvent;
        public event EventHandler<AppuntamentoEventArgs> DragCompleted
        {
            add => DragCompletedEvent += value;
            remove => DragCompletedEvent -= value;
        }

        private EventHandler<AppuntamentoEventArgs> ClickEvent;
        public event EventHandler<AppuntamentoEventArgs> Click
        {
            add => ClickEvent += value;
            remove => ClickEvent -= value;
        }

        private EventHandler<DragEventArgs> DragEnterEvent;
        public event EventHandler<DragEventArgs> DragEnter
        {
            add => DragEnterEvent += value;
            remove => DragEnterEvent -= value;
        }


        private EventHandler<AppuntamentoEventArgs> DropEvent;
        public event EventHandler<AppuntamentoEventArgs> Drop
        {
            add => DropEvent += value;
            remove => DropEvent -= value;
        }


        private void stackOra1_Drop(object sender, DragEventArgs e)
        {
            GestisciDrop(sender, e, 0);
        }

        private void stackOra2_Drop(object sender, DragEventArgs e)
        {
            // 30 selects the half-hour band, so the reported drop time is Ora plus 30 minutes.
            GestisciDrop(sender, e, 30);
        }

        private void stackOra2_MouseUp(object sender, MouseButtonEventArgs e)
        {
            GestisciClick(30, sender);
        }

        private void stackOra1_MouseUp(object sender, MouseButtonEventArgs e)
        {
            GestisciClick(0, sender);
        }

        private void GestisciClick(int tipo, object sender)
        {
            // The row must sit in a StackPanel inside a Grid whose parent is a UCGiorno; otherwise
            // a cast or a Parent lookup throws.
            StackPanel s = (StackPanel)this.Parent;
            Grid g = (Grid)s.Parent;
            UCGiorno ucg = (UCGiorno)g.Parent;

            // With Ora 9 and tipo 30, the reported time is 09:30, together with the day taken from
            // the UCGiorno.
            ClickEvent(sender, new AppuntamentoEventArgs { Giorno = ucg.Giorno, Ora = new TimeSpan(this.Ora, tipo, 0) });
        }

        /// <summary>
        /// Places an appointment in the band for bridator minutes and gives it an equal share of the day
        /// width. With a Larghezza of 300 and maxapp 3, the width is 100.
        /// </summary>
        public void AggiungiAppuntamento(UCAppuntamento appuntamento, int maxapp)
        {
            appuntamento.Click += appuntamento_Click;
            appuntamento.DragCompleted += appuntamento_DragCompleted;

            StackPanel s = (StackPanel)this.Parent;
            Grid g = (Grid)s.Parent;
            UCGiorno ucg = (UCGiorno)g.Parent;

            // maxapp must be positive. The share is truncated to an int, so a Larghezza of 250
            // with maxapp 3 gives 83.
            int width = (int)(ucg.Larghezza / maxapp);
            appuntamento.Width = width;


            // MinutiAppuntamento picks the band: 15 goes to the on-the-hour band, while 30 or 45
            // go to the half-hour band.
            if (appuntamento.MinutiAppuntamento < 30)
            {
                InseritiOra++;
                stackOra1.Children.Add(appuntamento);

                // Only an appointment that is the band's sole child gets a left margin of width
                // times (InseritiOra minus one), keeping its own bottom margin; later children get
                // no offset from here.
                if (stackOra1.Children.Count == 1)
                    appuntamento.Margin = new Thickness(width * (InseritiOra - 1), 0, 0, appuntamento.Margin.Bottom);
            }
            else
            {
                InseritiMezzOra++;
                stackOra2.Children.Add(appuntamento);

                if (stackOra2.Children.Count == 1)
                    appuntamento.Margin = new Thickness(width * (InseritiMezzOra - 1), 0, 0, appuntamento.Margin.Bottom);

            }
        }

        /// <summary>
        /// Re-raises with this hour row as sender and the appointment's args unchanged.
        /// </summary>
        private void appuntamento_DragCompleted(object sender, AppuntamentoEventArgs e)
        {
            DragCompletedEvent(this, e);


        }

        private void stackOra2_DragEnter(object sender, DragEventArgs e)
        {
            GestisciDragEnter(sender, e);
        }

        private void stackOra1_DragEnter(object sender, DragEventArgs e)
        {
            GestisciDragEnter(sender, e);
        }


        private void appuntamento_Click(object sender, AppuntamentoEventArgs e)
        {
            // Only the appointment id is forwarded; Giorno and Ora are left unset.
            ClickEvent(sender, new AppuntamentoEventArgs { Id = e.Id});
        }

        private void resettaLarghezze(DockPanel stack, int contatoreAppuntamenti)
        {
            
            StackPanel s = (StackPanel)this.Parent;
            Grid g = (Grid)s.Parent;
            UCGiorno ucg = (UCGiorno)g.Parent;
            foreach (var item in stack.Children)
            {
                UCAppuntamento ucapp;
                ucapp = item as UCAppuntamento;
                if (ucapp != null)
                {
                    ucapp.Width = (int)(ucg.Larghezza / contatoreAppuntamenti);
                }
            }
        }

        /// <summary>
        /// Sets Move under the same rule as the month cell, then always passes the event on through
        /// DragEnter with the original sender.
        /// </summary>
        private void GestisciDragEnter(object sender, DragEventArgs e)
        {
            if (!e.Data.GetDataPresent("contatto") || sender == e.Source)
            {
                e.Effects = DragDropEffects.Move;
            }

            DragEnterEvent(sender, e);
        }

        private void GestisciDrop(object sender, DragEventArgs e, int minuti)
        {
            // Only payloads in the "myFormat" format are handled. The payload is read as an
            // Agenda, and its Id is reported with the band time; for example, Ora 14 with minuti 0
            // gives 14:00.
            if (e.Data.GetDataPresent("myFormat"))
            {
                Agenda.Model.Agenda a = e.Data.GetData("myFormat") as Agenda.Model.Agenda;
                DropEvent(sender, new AppuntamentoEventArgs { Id = a.Id, Ora = new TimeSpan(Ora, minuti, 0) });
            }
        }
    }
}
