/*
 * Asks for a start and end month for the progressive totals, which are bound to the shared view
 * model. It reports confirm or cancel through DialogResult.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using RapportiLavoro.VVModel;
using Libreria;
using RapportiLavoro.Model;
namespace RapportiLavoro
{
    public partial class WPFFiltriProgressivi : Window
    {
        RapportiLavoroVVM model;
        public WPFFiltriProgressivi(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // An end month before the start month keeps the dialog open. Equal months are allowed.
            if(model.MeseFineProgressivi < model.MeseInizioProgressivi)
            { MessageBox.Show("Mese fine filtri minore di mese inizio filtri",InfoGlobali.TitoloMessaggio); return; }
            this.DialogResult = true;
            this.Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            this.DialogResult = false;
            this.Close();
        }
    }
}
