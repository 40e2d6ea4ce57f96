using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace TipiMaggiorazione
{
    /// <summary>
    /// Interaction logic for UCTipiMaggiorazione.xaml
    /// </summary>
    public partial class UCTipiMaggiorazione : UserControl
    {

        #region ATTRIBUTI
        //campo model
        private VVModel.TipiMaggiorazioneVVM model = null;

        #endregion
        #region CONTRUTTORI

        /// <summary>
        /// The view-model comes from Page1 and is shared with the management control. This control
        /// only forwards bridator button and double-click events to it.
        /// </summary>
        public UCTipiMaggiorazione(VVModel.TipiMaggiorazioneVVM model)
        {
            InitializeComponent();
            this.model = model;
            //assegnare data-context
            this.DataContext = model;
        }
        #endregion

        #region EVENTI
        /// <summary>
        /// Closes the whole page by bridator name, not just this control.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            //richiamo la funzione di chiusura pagina TipiMaggiorazione
            InfoGlobali.ChiudiPagina("TipiMaggiorazione");
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            //richiamo funzione che apre la pageGestione vuota
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The row object itself is passed, not a copy. Edits in the management control change
            // this list entry directly until the list is reloaded.
            model.Modifica((Model.TipiMaggiorazione)listView1.SelectedItem);
        }
        #endregion

        #region FUNZIONI PRIVATE
        #endregion

        #region COMANDI
        #endregion

        #region FUNZIONI PUBBLICHE
        #endregion
    }
}
