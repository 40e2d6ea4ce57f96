/*
 * Builds the page's provider and view-model, then refuses to open when no facility exists. In that
 * case it shows a warning and closes the page by its "EntitaAddebito" key. Otherwise it puts the
 * list control first in the view-model's control stack and shows it in the grid.
 */
using EntitaAddebito.DataAccess;
using EntitaAddebito.VVModel;
using Libreria;
using GestioneAnagrafica.Model;
using System.Linq;

namespace EntitaAddebito
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1
    {
        private EntitaAddebitoVVM model = null;

        public Page1()
        {
            InitializeComponent();

            #region Lettura Database
            EntitaAddebitoProvider provider = new EntitaAddebitoProvider();
            #endregion

            #region Inizializza View-Model
            model = new EntitaAddebitoVVM(provider);
            #endregion

            // INIZIALIZZA LISTA
            bool Esci = false;

            // The view-model constructor has already loaded ListaSR, so this check runs against
            // data read from the provider.
            if (model.ListaSR == null || model.ListaSR.Count() == 0)
            {
                System.Windows.MessageBox.Show("Attenzione bisogna inserire prima una 'Struttura ricettiva' in Archivi.", InfoGlobali.TitoloMessaggio);
                Esci = true;
            }

            if (Esci)
            {
                InfoGlobali.ChiudiPagina("EntitaAddebito");
                // Returning here leaves ListaUC null and adds no control to the grid.
                return;
            }

            UCEntitaAddebito uc = new UCEntitaAddebito(model);
            // 20 is only the initial capacity; the stack still grows past it.
            model.ListaUC = new System.Collections.Generic.Stack<System.Windows.Controls.UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);

        }
    }
}
