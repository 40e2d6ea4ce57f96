/*
 * Builds the cell for one day in the month view. It starts with a centred header showing the
 * weekday and day number, then adds one UCAppuntamento for each appointment passed in, in
 * collection order. Clicks on those appointments are re-raised as this control's Click with the
 * cell's date added, so a listener learns both the appointment id and the day.
 */
using Agenda.Model;
using System;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;

namespace Agenda.View
{
    /// <summary>
    /// Logica di interazione per UCGiornoMese.xaml
    /// </summary>
    public partial class UCGiornoMese : UserControl
    {
        public UCGiornoMese(DateTime giorno, ObservableCollection<Agenda.Model.Agenda> Appuntamenti)
        {
            InitializeComponent();

            TextBlock t = new TextBlock();
            // "dddd dd" gives the full weekday name in the current culture followed by the
            // two-digit day, e.g. Monday 05.
            t.Text = giorno.ToString("dddd dd");
            t.HorizontalAlignment = HorizontalAlignment.Center;
            stkGiorniMese.Children.Add(t);

            Width = 75;
            Giorno = giorno;
            this.Appuntamenti = Appuntamenti;

            foreach (Agenda.Model.Agenda a in this.Appuntamenti)
            {
                UCAppuntamento ucappunt = new UCAppuntamento(a, false);

                TimeSpan ora = (TimeSpan)a.OraInizio;

                stkGiorniMese.Children.Add(ucappunt);
                ucappunt.Click += ucappunt_Click;
            }
            stkGiorniMese.DragEnter += UCGiornoMese_DragEnter;
            Drop += UCGiornoMese_Drop;
            
        }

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

        public DateTime Giorno { get; set; }
        private ObservableCollection<Agenda.Model.Agenda> Appuntamenti = new ObservableCollection<Agenda.Model.Agenda>();
        private void UCGiornoMese_Drop(object sender, AppuntamentoEventArgs e)
        {
            DropEvent(this, new AppuntamentoEventArgs { Id = e.Id, Giorno = this.Giorno });
        }

        private void UCGiornoMese_DragEnter(object sender, DragEventArgs e)
        {
            // Move is chosen when the payload lacks the "contatto" format or the drag comes from
            // this same element; otherwise Effects keeps the value WPF gave it.
            if (!e.Data.GetDataPresent("contatto") || sender == e.Source)
            {
                e.Effects = DragDropEffects.Move;
            }
        }

        private void ucappunt_Click(object sender, AppuntamentoEventArgs e)
        {
            // Replaces the sender with this cell and adds Giorno, so the month view can tell which
            // day was clicked and which appointment.
            ClickEvent(this, new AppuntamentoEventArgs { Id = e.Id, Giorno = this.Giorno});
        }
    }
}
