/*
 * Company chooser that loads the companies on Loaded and settles the choice itself when there are
 * none or just one, closing at once with null or with that company. With several companies it
 * preselects the one in InfoGlobali.IdAziendaCorrente and waits for the user, and ShowDialog
 * returns the chosen company. GetAzienda offers a lookup by id without opening the window.
 */
using System.Windows;
using GestioneAnagrafica.VVModel;
using System.Linq;
using GestioneAnagrafica.DataAccess;
using Libreria;

namespace GestioneAnagrafica
{
    /// <summary>
    /// Logica di interazione per WPFRicercaAzienda.xaml
    /// </summary>
    public partial class WPFRicercaAzienda : Window
    {
        
        GestioneAnagraficaVVM model;

        Model.Aziende? aziendaselezionata = null;
   
        
        
        public WPFRicercaAzienda()
        {
            InitializeComponent();
            model = new GestioneAnagraficaVVM();
            DataContext = model;
            
        }
        public Model.Aziende? ShowDialog()
        {
            base.ShowDialog();
            return aziendaselezionata;
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            aziendaselezionata = null;
            Close();
        }

        /// <summary>
        /// Reads the selection from the view-model's AziendaSelezionata, so the result is whatever
        /// that property holds at click time.
        /// </summary>
        private void btnSeleziona_Click(object sender, RoutedEventArgs e)
        {
            btnSeleziona.Focus();
            aziendaselezionata = model.AziendaSelezionata;
            Close();
        }

        /// <summary>
        /// Close does not end the handler, so the steps after each Close still run; with no
        /// companies, FirstOrDefault simply yields null.
        /// </summary>
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            model.Getaziende();
            if (model.ListaAziende.Count == 0)
            {
                aziendaselezionata = null;
                Close();
            }
            if (model.ListaAziende.Count == 1)
            {
                aziendaselezionata = model.ListaAziende[0];
                Close();
            }
                
            // For example, with two companies and a current id of 2, the combo starts on the
            // company whose Id is 2; an id not in the list leaves the selection null.
            if(InfoGlobali.IdAziendaCorrente.HasValue)
                model.AziendaSelezionata = model.ListaAziende.FirstOrDefault(x => x.Id == InfoGlobali.IdAziendaCorrente);

            cmbAzienda.Focus();
        }
        /// <summary>
        /// Uses a throwaway view-model, so no window is created.
        /// </summary>
        public static Model.Aziende GetAzienda(int idazienda)
        {
            GestioneAnagraficaVVM vvModel = new GestioneAnagraficaVVM();
            return vvModel.GetAzienda(idazienda);
        }

    }
}
