/*
 * Builds one day column of half-hour rows and places that day's appointments in them. The
 * three-argument constructor creates rows for hours 0 to 22 and records how many appointments
 * cover each half hour. It gives each appointment to its starting hour's row along with the
 * largest overlap along its length, so the row can share its width. Click, drop and resize events
 * from the rows are raised again with this day's date added. The one-argument constructor builds
 * the same labelled rows with no appointments, and its clicks carry only time and day.
 */
using Agenda.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Agenda.View
{
    /// <summary>
    /// Logica di interazione per UCGiorno.xaml
    /// </summary>
    public partial class UCGiorno : UserControl
    {
        /// <summary>
        /// Stored width. The three-argument constructor also applies it to Width, while the
        /// one-argument constructor only stores 527 and keeps Width at 30.
        /// </summary>
        private double larghezza;
        public double Larghezza
        {
            get { return larghezza; }
            set
            {
                larghezza = value;
            }
        }

        /// <summary>
        /// Invoked with no null check, so an owner must subscribe to the matching event before a
        /// row raises it.
        /// </summary>
        private EventHandler<AppuntamentoEventArgs> ClickEvent;
        private EventHandler<AppuntamentoEventArgs> DropEvent;

        public event EventHandler<AppuntamentoEventArgs> DragCompleted
        {
            add
            {
                DragCompletedEvent += value;
            }
            remove
            {
                DragCompletedEvent -= value;
            }
        }

        public event EventHandler<AppuntamentoEventArgs> Click
        {
            add
            {
                ClickEvent += value;
            }
            remove
            {
                ClickEvent -= value;
            }
        }

        public event EventHandler<AppuntamentoEventArgs> Drop
        {
            add
            {
                DropEvent += value;
            }
            remove
            {
                DropEvent -= value;
            }
        }

        public DateTime Giorno { get; set; }

        /// <summary>
        /// This day's appointments; counting and placement only read from it.
        /// </summary>
        private ObservableCollection<Agenda.Model.Agenda> Appuntamenti = new ObservableCollection<Agenda.Model.Agenda>();
        private EventHandler<AppuntamentoEventArgs> DragCompletedEvent;

        public UCGiorno(DateTime giorno)
        {
            InitializeComponent();
            this.Width = 30;                        
            this.Giorno = giorno;
            // Twenty-three rows, for hours 0 to 22, each labelled with the hour and ".30".
            for (int i = 0; i < 23; i++)
            {
                UCOra uc = new UCOra(i);
                TextBlock txt = new TextBlock();
                txt.Text = i.ToString();
                txt.HorizontalAlignment = System.Windows.HorizontalAlignment.Right;
                txt.VerticalAlignment = System.Windows.VerticalAlignment.Center;
                uc.stackOra1.Children.Add(txt);
                TextBlock txt2 = new TextBlock();
                txt2.Text = ".30";
                txt2.HorizontalAlignment = System.Windows.HorizontalAlignment.Right;
                txt2.VerticalAlignment = System.Windows.VerticalAlignment.Center;
                uc.stackOra2.Children.Add(txt2);                
                this.stackOre.Children.Add(uc);              
                uc.Click += uc_ClickSenzaGiorno;

            }
            this.larghezza = 527;                       
        }

        public UCGiorno(DateTime giorno, ObservableCollection<Model.Agenda> Appuntamenti,double larghezza)
        {
            

            InitializeComponent();
            // The caller's collection reference is kept, so counts reflect its contents at
            // construction time.
            this.Appuntamenti = Appuntamenti;            
            this.Giorno = giorno;            
            for (int i = 0; i < 23; i++)
            {
                UCOra u = new UCOra(i);            
                // Earlier hours sit above later ones so an appointment spilling downward via bridator
                // negative margin stays visible over the following rows.
                Panel.SetZIndex(u, i * -100);
                u.Click += uc_Click;
                u.Drop += uc_Drop;
                u.DragEnter += uc_DragEnter;
                u.DragCompleted += uc_DragCompleted;
                // Puts the full-hour border above the half-hour border, with both below elements
                // at the default z-index.
                Panel.SetZIndex(u.borderOra1, -100);
                Panel.SetZIndex(u.borderOra2, -200);
                this.stackOre.Children.Add(u);
                // Overlap counts at the hour and at the half hour. For example, with 9:00–10:00
                // and 9:30–11:00, row 9 gets 1 and 2.
                u.AppuntamentiIncidentiOra = contaAppunamenti(new TimeSpan(i, 0, 0));
                u.AppuntamentiIncidentiMezzOra = contaAppunamenti(new TimeSpan(i, 30, 0));
            }
            this.Larghezza = larghezza;
            this.Width = larghezza;
            foreach (Agenda.Model.Agenda appuntamento in this.Appuntamenti)
            {
                UCAppuntamento UcAppuntamento = new UCAppuntamento(appuntamento);
                // The appointment's width divisor is the largest overlap count over all bridator half
                // hours.
                int appuntamentiIncidenti = 0;                
                // The row is matched by hour only, so a 9:30 start goes into row 9.
                UCOra uCOraInd = GetUcOra(appuntamento.OraInizio.Value);                
                // Samples every half hour from the start up to, but not including, the end:
                // 9:00–10:30 checks 9:00, 9:30 and 10:00.
                for (TimeSpan ora = appuntamento.OraInizio.Value; ora < appuntamento.OraFine; ora += new TimeSpan(0, 30, 0))
                {
                    int appuntamentiTemp = contaAppunamenti(ora);
                    if (appuntamentiTemp > appuntamentiIncidenti)
                        appuntamentiIncidenti = appuntamentiTemp;
                }
                TimeSpan ore = appuntamento.OraInizio.Value;
                ore += new TimeSpan(0, 30, 0); //per l'appuntamento di quel giorno aggiungo il tempo
                uCOraInd.AggiungiAppuntamento(UcAppuntamento, appuntamentiIncidenti);                
                // Each later half hour the appointment covers is counted as taken in its row,
                // starting 30 minutes after the start. For 9:00–10:30 this marks 9:30 as a
                // half-hour count in row 9 and 10:00 as an hour count in row 10.
                for (TimeSpan ora = ore; ora < appuntamento.OraFine; ora += new TimeSpan(0, 30, 0))
                {
                    UCOra uCOra;
                    uCOra = GetUcOra(ora);                         
                        if (ora.Minutes == 0)                        
                            uCOra.InseritiOra++;
                        else                        
                            uCOra.InseritiMezzOra++;
                    }
                }                                       
                                    
        }

        /// <summary>
        /// Raised again with this day added so the owner knows which date the resize applies to.
        /// </summary>
        private void uc_DragCompleted(object sender, AppuntamentoEventArgs e)
        {
            DragCompletedEvent(this, new AppuntamentoEventArgs() { Id = e.Id, Ora = e.Ora, Giorno = this.Giorno });
        }

        private void uc_Click(object sender, AppuntamentoEventArgs e)
        {
            ClickEvent(sender, new AppuntamentoEventArgs() { Id = e.Id, Giorno = this.Giorno,Ora=e.Ora });
        }

        private void uc_ClickSenzaGiorno(object sender, AppuntamentoEventArgs e)
        {
            // No Id is set, because this path only comes from the rows of the constructor without
            // appointments.
            ClickEvent(sender, new AppuntamentoEventArgs() {  Ora = e.Ora, Giorno = this.Giorno});
        }

        //Evento che si attiva quando hai selezionato l'item e con il mouse ci entri sopra
        private void uc_DragEnter(object sender, DragEventArgs e)
        {

            // Allows a move when the data has no "contatto" format or the row raised the event
            // itself. Appointment drags carry only "myFormat" and so qualify.
            if (!e.Data.GetDataPresent("contatto") ||
                                    sender == e.Source)
            {
                e.Effects = DragDropEffects.Move;
            }
        }
        //Evento che si attiva quando rilasciamo l'item 
        private void uc_Drop(object sender, AppuntamentoEventArgs e)
        {
            DropEvent(this, new AppuntamentoEventArgs() { Id = e.Id, Ora = e.Ora, Giorno = this.Giorno });
        }

        /// <summary>
        /// Counts appointments whose start is at or before t and whose end is after t, so one
        /// ending exactly at t is not counted. A null start or end compares false and is left out.
        /// </summary>
        private int contaAppunamenti(TimeSpan t)
        {
            var z = Appuntamenti.Where(x=>x.OraInizio <= t
            && x.OraFine> t).Count();
            return z;
        }
        /// <summary>
        /// Returns the first row whose Ora equals the hour, or null when none does, as for hour 23.
        /// </summary>
        private UCOra GetUcOra(TimeSpan oraappuntamento)
        {
            UCOra ucOra = null;
            foreach (Object o in stackOre.Children)
            {
                UCOra uC = o as UCOra;
                if (uC != null)
                {                    
                    if (uC.Ora == oraappuntamento.Hours)
                    {
                        ucOra = uC;
                        break;
                    }
                }
            }
            return ucOra;
        }
    }
}
