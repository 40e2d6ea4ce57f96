/*
 * Detail view for the licence held in the model's LicenzaCorrente. It reuses the view model shared
 * through the control stack. Tab changes reload only the data for the newly selected tab. Double
 * clicks on the four lists first set the model's current database or user selection and then call
 * the matching add or remove method. Because of this, each model call reads the selection that was
 * set just before it.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Ink;
using System.Windows.Input;
using AbilitazioneSoftware.VVModel;
using AbilitazioneSoftware.Model;
using Controlli;
using Libreria;

namespace AbilitazioneSoftware
{
    /// <summary>
    /// Gestione delle Licenze, si apre alla doppia click della Lista di sopra
    /// </summary>
    public partial class UCGestioneLicenza : UserControl
    {
        /// <summary>
        /// 9999 matches no tab index, so the first SelectionChanged always loads bridator tab.
        /// </summary>
        public int IndicePrecedente { get; set; } = 9999;//Per capire se faccio refresh nell'OnSelectionChanged

        /******* Inizio Metodi Pubblici *******/

        public UCGestioneLicenza()
        {
            
        }

        AbilitazioneSoftwareVVM model = null;
        public UCGestioneLicenza(AbilitazioneSoftwareVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        /******* Fine Metodi Pubblici *******/

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // The shared stack of open controls is handed to the page helper so that this view can
            // be left.
            Libreria.InfoPage.EsciPage(model.ListaUC);
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
                model.CancellaLicenza();
        }

        private void item_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // The previous index is stored before the switch runs. A deselection, with index -1,
            // is also stored, and it matches no case.
            if (item.SelectedIndex == IndicePrecedente) return;//Faccio refresh solo se cambio pagina
            IndicePrecedente = item.SelectedIndex;
            switch (item.SelectedIndex)
            {
                case 0://Assegnazione del database alla licenza 
                    // The first tab reloads the databases assigned to the licence.
                    model.CaricaDatabaseLicenza();
                    break;
                case 1:
                    model.CaricaUtenti();//Ad ogni click sul tab carico i database disponibili anche per la licenza
                    // If the licence has no databases yet, it is given a new collection copied
                    // from the full database list. For example, with 0 licence entries and 3
                    // available databases, the licence list becomes those 3.
                    if (model.ListaDatabaseLicenza.Count()==0) model.ListaDatabaseLicenza =new System.Collections.ObjectModel.ObservableCollection<Model.Gruppo>(model.ListaDatabase);
                    break;
            }
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null) return;
            // If the selected item is not a Gruppo, the cast yields null, and that null is still
            // passed on.
            model.DatabaseCorrente = listView1.SelectedItem as Gruppo;
            model.AggiornaGruppoLicenza();
        }
        private void listView2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView2.SelectedItem == null) return;
            // Removal reads the database from DatabaseCorrenteLicenza, so it is set first.
            model.DatabaseCorrenteLicenza = listView2.SelectedItem as Gruppo;
            model.CancellaGruppoLicenza();
        }

        private void listView3_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView3.SelectedItem == null) return;
            // Licence databases from this list are added to a user through
            // DatabaseCorrenteLicenza, not DatabaseCorrenteUtente.
            model.DatabaseCorrenteLicenza = listView3.SelectedItem as Gruppo;
            model.AggiornaGruppoUtente();
        }

        private void listView4_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView4.SelectedItem == null) return;
            model.DatabaseCorrenteUtente = listView4.SelectedItem as Gruppo;
            model.CancellaGruppoUtente();
        }

        private void listViewUtenti_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // User databases reload only while a user is selected. Clearing the selection keeps
            // the previous data.
            if (listViewUtenti.SelectedItem == null) return;
            model.CaricaDatabaseUtente();
        }
    }
}
