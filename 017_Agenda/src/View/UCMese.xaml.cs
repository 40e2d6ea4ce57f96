/*
 * Builds a month view as a sequence of UCGiornoMese cells, one for each calendar day of the given
 * month and year. Each cell receives only the appointments that start on its date. Clicks in a day
 * cell are re-raised unchanged through this control's Click, so the hosting view gets the
 * appointment id and the day set by the UCGiornoMese.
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
    /// Logica di interazione per UCMese.xaml
    /// </summary>
    public partial class UCMese : UserControl
    {
        private EventHandler<AppuntamentoEventArgs> ClickEvent;
        public event EventHandler<AppuntamentoEventArgs> Click
        {
            add => ClickEvent += value;
            remove => ClickEvent -= value;
        }

        private EventHandler<AppuntamentoEventArgs> DropEvent;
        public event EventHandler<AppuntamentoEventArgs> Drop
        {
            add => DropEvent += value;
            remove => DropEvent -= value;
        }
        public int mese { get; set; }
        private ObservableCollection<Agenda.Model.Agenda> Appuntamenti = new ObservableCollection<Agenda.Model.Agenda>();
        public UCMese(int mese, int anno, ObservableCollection<Agenda.Model.Agenda> Appuntamenti)
        {
            InitializeComponent();

            this.mese = mese;
            this.Appuntamenti = Appuntamenti;
            ObservableCollection<Agenda.Model.Agenda> d =new ObservableCollection<Agenda.Model.Agenda>();
            // Runs from day 1 to DaysInMonth, so February of a leap year gives 29 cells; a month
            // outside 1 to 12 makes DaysInMonth throw ArgumentOutOfRangeException.
            for (int giorno = 1; giorno<= DateTime.DaysInMonth(anno, mese);giorno++)
            {
                DateTime data = new DateTime(anno, mese, giorno);
                // Only the date part of DataInizio is compared, so an appointment at 14:30 on the
                // 5th lands in the 5th's cell, and appointments starting in other months get no
                // cell.
                d = new ObservableCollection<Agenda.Model.Agenda>(Appuntamenti.Where(z=>z.DataInizio.Date== data));
                UCGiornoMese ucgiorno = new UCGiornoMese(data, d);
                ucgiorno.Click += giorno_Click;
                Drop += UCMese_Drop;
                wrapMese.Children.Add(ucgiorno);
            }


        }

        private void UCMese_Drop(object sender, AppuntamentoEventArgs e)
        {
            DropEvent(this, e);
        }

        private void giorno_Click(object sender, AppuntamentoEventArgs e)
        {
            // Passes the event args through unchanged, with this month control as sender.
            ClickEvent(this, e);
        }
    }
}
