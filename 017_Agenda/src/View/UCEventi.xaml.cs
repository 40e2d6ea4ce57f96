/*
 * Shows the view-model's event list. A checkbox makes the clicked event current, saves it and
 * reloads the list. ModificaEvento opens the edit dialog for the current event, then reloads the
 * list for the current date.
 */
using Agenda.VVModel;
using Libreria;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Agenda.View
{
    public partial class UCEventi : UserControl
    {
        AgendaVVM model = null;
        private ObservableCollection<Model.Agenda> Appuntamenti = new ObservableCollection<Model.Agenda>();
        public UCEventi(AgendaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            Appuntamenti = this.model.ListaAppuntamenti;
        }
        
        private void CheckBox_Click(object sender, RoutedEventArgs e)
        {
            var checkbox = (CheckBox)sender;
            // Tag must hold the event id as an int, otherwise the unboxing cast throws.
            int id = (int)checkbox.Tag;
            model.AgendaCorrente = model.ListaAppuntamenti.FirstOrDefault(x=>x.Id == id);
            model.Aggiorna();
            model.CaricaEventi(model.MostraEventiLetti);            
        }

        private void ModificaEvento(object sender, MouseButtonEventArgs e)
        {            
            if (model.AgendaCorrente.TipoRicorrenza!=null)
            {
                var res = MessageBox.Show("Modifico tutte le ricorrenze", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if(res == MessageBoxResult.No)
                {
                    // Answering No keeps the original id in IdModificato and clears Id and
                    // recurrence before the dialog opens, so only this occurrence is edited.
                    model.AgendaCorrente.IdModificato = model.AgendaCorrente.Id;
                    model.AgendaCorrente.Id = 0;
                    model.AgendaCorrente.TipoRicorrenza = null;
                }
                   
            }
            WPFAgendaAppuntamento wPFAgendaAppuntamento = new WPFAgendaAppuntamento(model);
            model.TitoloFinestraAttivita = "Gestione Evento";
            if (Libreria.InfoGlobali.ModuloUtente != 10)
                wPFAgendaAppuntamento.Height = 303;                                 
            wPFAgendaAppuntamento.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            wPFAgendaAppuntamento.ShowDialog();
            // After the dialog closes, the filter narrows to the current day before reloading, and
            // the first row is selected.
            model.DataInizioFiltro = model.DataCorrente;
            model.DataFineFiltro = model.DataCorrente;
            model.CaricaEventi(true);
            ListaEventi.SelectFirst();
        }
    }
}
