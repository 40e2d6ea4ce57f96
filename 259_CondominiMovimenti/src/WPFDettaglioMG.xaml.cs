/*
 * A dialog for one detail row of the current movement, bound to the shared model and editing
 * MovimentoDettaglioCorrente in place. Aggiorna adds the row to the movement's ListaDettaglio if
 * it is not there yet and fills its table and scale codes from the current condominium. Cancella
 * removes the row after confirmation.
 */
using CondominiMovimenti.VVModel;
using Libreria;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows;

namespace CondominiMovimenti
{
    public partial class WPFDettaglioMG : Window,INotifyPropertyChanged
    {
        CondominiMovimentiVVM model;

        public WPFDettaglioMG()
        {
            InitializeComponent();
        }

        public WPFDettaglioMG(CondominiMovimentiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // A detail with Id 0 is treated as new, so its delete button is disabled.
            if (model.MovimentoDettaglioCorrente.Id == 0) this.btnCancella.IsEnabled = false;
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        public event PropertyChangedEventHandler PropertyChanged;


        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            cbTabella.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // A row without a table or with a zero amount is neither added nor closed. The IndexOf
            // check keeps a row that is already in the list from being added twice.
            if (model.MovimentoDettaglioCorrente.IdTabella == 0 || model.MovimentoDettaglioCorrente.Importo == 0) return;
            if (model.MovimentoCorrente.ListaDettaglio.IndexOf(model.MovimentoDettaglioCorrente) < 0)
                model.MovimentoCorrente.ListaDettaglio.Add(model.MovimentoDettaglioCorrente);

            // First throws unless CondominioCorrente has a table with this IdTabella. The scale
            // code is looked up only when IdScala is set, and otherwise Scala stays as it was.
            model.MovimentoDettaglioCorrente.Tabella = model.CondominioCorrente.ListaTabelle.First(x => x.Id == model.MovimentoDettaglioCorrente.IdTabella).Codice; 
            if (!FunzioniNumeriche.IsNullOrZero(model.MovimentoDettaglioCorrente.IdScala))
                model.MovimentoDettaglioCorrente.Scala = model.CondominioCorrente.ListaScale.First(x => x.Id == model.MovimentoDettaglioCorrente.IdScala).Codice;

            this.Close();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {

            // No is the default button, and answering No leaves the row and the list untouched.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            // A new row that was never added is not in the list, so it is simply dropped when the
            // window closes.
            if (model.MovimentoCorrente.ListaDettaglio.IndexOf(model.MovimentoDettaglioCorrente) >= 0)
                model.MovimentoCorrente.ListaDettaglio.Remove(model.MovimentoDettaglioCorrente);

            this.Close();
        }

    }
}
