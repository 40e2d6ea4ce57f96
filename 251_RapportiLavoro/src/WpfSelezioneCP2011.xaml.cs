/*
 * Lookup dialog for a classification code. When the user double-clicks a row in lstcp that is a
 * Tabelle entry, its Codice is copied into the current activity's CP2021 and the window closes.
 * The other button closes without changing anything.
 */
using Controlli;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per WpfSelezioneCP2011.xaml
    /// </summary>
    public partial class WpfSelezioneCP2011 : Window
    {
        private RapportiLavoroVVM model;

        public WpfSelezioneCP2011(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click on empty space, or on a row of another type, leaves the model
            // untouched and keeps the window open.
            if (lstcp.SelectedItem != null)
            {
                Libreria.GestioneTabelle.Tabelle tabella = lstcp.SelectedItem as Libreria.GestioneTabelle.Tabelle;
                if (tabella != null)
                {
                    model.AttivitaCorrente.CP2021 = tabella.Codice;
                    Close();
                }
            }
        }
    }
}
