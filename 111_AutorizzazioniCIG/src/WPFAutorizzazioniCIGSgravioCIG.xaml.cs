/*
 * Dialog bound to the shared view model. It closes with DialogResult true on OK and false on
 * Annulla, and focuses the start-date box on load. Whenever the sgravio type selection changes, it
 * fills in the view model's start and end dates.
 */
using System;
using System.Windows;
using AutorizzazioniCIG.VVModel;
using Controlli;
using Libreria;
using LibreriaPaghe;
using GestioneAnagrafica;
using System.Windows.Controls;

namespace AutorizzazioniCIG
{
    public partial class WPFAutorizzazioniCIGSgravioCIG : Window
    {
        AutorizzazioniCIGVVM model;

        public WPFAutorizzazioniCIGSgravioCIG(AutorizzazioniCIGVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            Close();
        }
        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = false;
            Close();
        }
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtDataInizio.Focus();
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Reads the choice from TipoSgravioCIG on the view model rather than from the event
            // arguments, so it relies on the combo's binding having already written that property.
            // A null selection leaves the dates alone.
            if (model.TipoSgravioCIG is null)
                return;

            // Ids 1 and 3 set the same range. Any id outside 1 to 4 falls to default and keeps the
            // dates already entered.
            switch (model.TipoSgravioCIG.Id)
            {               
                case 1:
                    model.DataInizio = new DateTime(2020, 5, 1);
                    model.DataFine = new DateTime(2020, 6, 30);
                    break;
                case 2: // CASO DA NON USARE
                    model.DataInizio = new DateTime(2020, 6, 1);
                    model.DataFine = new DateTime(2020, 6, 30);
                    break;
                case 3:
                    model.DataInizio = new DateTime(2020, 5, 1);
                    model.DataFine = new DateTime(2020, 6, 30);
                    break;
                case 4:
                    model.DataInizio = new DateTime(2021, 1, 1);
                    model.DataFine = new DateTime(2021, 3, 31);
                    break;
                default:
                    break;
            }
        }
    }
}
