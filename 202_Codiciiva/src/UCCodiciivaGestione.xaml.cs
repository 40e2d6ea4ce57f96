/*
 * Code-behind of the general-data panel for one item, bound to the shared view model. On load it
 * names the active panel and has the model build that panel into stackPanel1. It then locks or
 * unlocks the key field and sets focus, depending on whether the item is new, and sets the model's
 * Precaricato flag. The description field's context menu comes from the model. Opening it sets a
 * model flag and swaps in a freshly built menu; closing it empties the menu and clears the flag.
 */
using Codiciiva.Model;
using Codiciiva.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace Codiciiva
{
    public partial class UCCodiciivaGestione : UserControl
    {
        private CodiciivaVVM model = null;
        private ContextMenu popupdescrizione;

        public UCCodiciivaGestione(CodiciivaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
            popupdescrizione = model.PopupDescrizione;
            txtDescrizioneStampa.ContextMenu = popupdescrizione;
            popupdescrizione.Opened += new RoutedEventHandler(popupdescrizione_Opened);
            popupdescrizione.Closed += new RoutedEventHandler(popupdescrizione_Closed);
        }

        /// <summary>
        /// This constructor neither calls InitializeComponent nor sets the model.
        /// </summary>
        public UCCodiciivaGestione()
        {
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.PannelloAttivo = "Dati generali";
            model.CreaPannelloCodiciiva(this.stackPanel1);
            // A new code gets bridator key typed first. An existing code keeps bridator key locked, and
            // focus goes to the description.
            if (model.NuovoItem)
            {
                txtCodice.Focus();
            }

            else
            {
                txtCodice.IsEnabled = false;
                txtDescrizione.Focus();
            }
            // Precaricato is nullable on the item. The model flag becomes false only outside debug
            // mode when the item is marked preloaded. Null, false or debug mode all give true.
            if (!InfoGlobali.ModalitaDebug && model.ItemCorrente.Precaricato != null && model.ItemCorrente.Precaricato == true) 
                model.Precaricato = false;
            else 
                model.Precaricato = true;
          }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnDuplica_Click(object sender, RoutedEventArgs e)
        {
            // The copy is saved under a new code, typed in the key field that an existing code
            // had locked.
            txtCodice.IsEnabled = true;
            txtCodice.Focus();
        }

        void popupdescrizione_Closed(object sender, RoutedEventArgs e)
        {
            // This clears whichever menu the field holds at closing, which is the one the Opened
            // handler last stored.
            popupdescrizione.Items.Clear();
            model.MostraPopupDescrizione = false;
        }

        void popupdescrizione_Opened(object sender, RoutedEventArgs e)
        {
            model.MostraPopupDescrizione = true;
            // The freshly built menu replaces both the field and the text box's menu. No Opened or
            // Closed handlers are attached to it here.
            this.popupdescrizione = model.CreaPopupDescrizione(false);
            txtDescrizioneStampa.ContextMenu = this.popupdescrizione;
        }
    }
}
