/*
 * Management screen for one entry, opened by the view-model after ItemCorrente and the current
 * type are set. The constructor binds the view-model and loads the groupings of ItemCorrente. On
 * Loaded the screen reads the current type code to decide which fields are shown. For "T" the
 * description is hidden, and for "T", "C" and "V" the prefix box is sized from the barcode digit
 * settings. The grouping list, combos and buttons stay visible only for "RT" and "RC". Saving,
 * deleting and exiting go through the view-model's commands and EsciPageGestione.
 */
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using TaglieColoriTb.Model;

namespace TaglieColoriTb
{
    /// <summary>
    /// Logica di interazione per UCtagliecoloritbGestione.xaml
    /// </summary>
    public partial class UCTaglieColoriTbGestione : UserControl
    {
        VVModel.TaglieColoriTbVVM model = null;

        #region " Controlli "

        /// <summary>
        /// Only the constructor that takes the view-model loads the XAML and sets model, which
        /// every handler below reads.
        /// </summary>
        public UCTaglieColoriTbGestione()
        {}

        public UCTaglieColoriTbGestione(VVModel.TaglieColoriTbVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // Any grouping left from an earlier visit is replaced before the list is loaded.
            // GetRaggruppamenti reads ItemCorrente.Id, so ItemCorrente must already be set, as
            // Aggiungi and Modifica do before VediPageGestione.
            this.model.RaggrCorrente = new TaglieColoriRaggruppamenti();
            this.model.GetRaggruppamenti();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Worked case for "C": the default branch hides the alternative codes and the prefix,
            // the next test hides the grouping controls and sets the height to 222, CifreColore
            // sets the prefix digits, and the prefix is then shown again. For "RT" the prefix
            // stays hidden.
            switch (model.TipitagliecoloritbCorrente.Codice)
            {
                case "T":
                    //Taglie
                    lblDescrizione.Visibility = Visibility.Hidden; //Non richiesta
                    txtDescrizione.Focusable = false;
                    txtDescrizione.Visibility = Visibility.Hidden;
                    break;
                default:
                    lblCodice1.Visibility = Visibility.Hidden; //Non richiesta
                    txtCodiceAlternativo1.Focusable = false;
                    txtCodiceAlternativo1.Visibility = Visibility.Hidden;
                    lblCodice2.Visibility = Visibility.Hidden; //Non richiesta
                    txtCodiceAlternativo2.Focusable = false;
                    txtCodiceAlternativo2.Visibility = Visibility.Hidden;
                    lblPrefisso.Visibility = Visibility.Hidden;
                    txtPrefisso.Visibility = Visibility.Hidden;
                    break;
            }
            // Any code other than "RT" or "RC" hides the whole grouping part, so the grouping
            // commands cannot be reached for plain types.
            if((model.TipitagliecoloritbCorrente.Codice != "RT")&&(model.TipitagliecoloritbCorrente.Codice != "RC"))
            {
                listView1.Visibility=Visibility.Hidden;
                listView1.Focusable=false;
                cmbTagliaColore.Visibility = Visibility.Hidden;
                cmbTagliaColore.Focusable = false;
                btnAggiornaR.Visibility = Visibility.Hidden;
                btnAggiornaR.Focusable = false;
                btnNuovoR.Visibility = Visibility.Hidden;
                btnNuovoR.Focusable = false;
                btnCancellaR.Visibility = Visibility.Hidden;
                btnCancellaR.Focusable = false;
                lblragg.Visibility = Visibility.Hidden;
                lblVariante.Visibility = Visibility.Hidden;
                cmbVarianti.Visibility = Visibility.Hidden;
                this.Height = 222;
            }
            // Only "RT" lists variants. VediPageGestione fills ListaVarianti for that code alone
            // and leaves it empty otherwise.
            if (model.TipitagliecoloritbCorrente.Codice == "RT")
                cmbVarianti.ItemsSource = model.ListaVarianti;
            if (model.TipitagliecoloritbCorrente.Codice == "RC")
            {
                lblVariante.Visibility = Visibility.Hidden;
                cmbVarianti.Visibility = Visibility.Hidden;
            }
            // The prefix box takes bridator integer digit count from the warehouse settings read in the
            // view-model constructor. Other types keep the box's own setting.
            switch (model.TipitagliecoloritbCorrente.Codice)
            {
                // The digit counts come from CifreTaglia, CifreColore and CifreVariante, which the
                // view-model constructor fills from the warehouse settings.
                case "T":
                    txtPrefisso.CifreIntere = model.CifreTaglia;
                    break;
                case "C":
                    txtPrefisso.CifreIntere = model.CifreColore;
                    break;
                case "V":
                    txtPrefisso.CifreIntere = model.CifreVariante;
                    break;
            }
            // This must come after the first switch, which hid the prefix for every code except
            // "T". It makes the prefix visible again for "C" and "V".
            if((model.TipitagliecoloritbCorrente.Codice == "T")||
                (model.TipitagliecoloritbCorrente.Codice == "C")||
                    (model.TipitagliecoloritbCorrente.Codice == "V"))
            {
                lblPrefisso.Visibility = Visibility.Visible;
                txtPrefisso.Visibility = Visibility.Visible;
            }

            // Relies on the current code being present in ListaTipitagliecoloritb, which is where
            // the combo takes bridator items from.
            this.tblTitolo.Text = "Taglie e colori - " + this.model.ListaTipitagliecoloritb.FirstOrDefault(x => x.Codice == this.model.TipitagliecoloritbCorrente.Codice).Descrizione;
            txtCodice.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Reloads the list, returns to the previous screen and disposes the five commands that
            // VediPageGestione created.
            model.EsciPageGestione();
        }

        #endregion

        private void txtCodice_TextChanged(object sender, System.Windows.Controls.TextChangedEventArgs e)
        {
            // For sizes the description field is hidden, so the description is kept equal to the
            // code on every text change.
            if (model.TipitagliecoloritbCorrente.Codice == "T")
                model.ItemCorrente.Descrizione = model.ItemCorrente.Codice;
        }

        private void listView1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (listView1.SelectedItem == null)
                return;
            // RaggrCorrente takes the result of Clone, not the list entry. The list itself is
            // reloaded from the provider by DopoRaggr after a save or delete.
            model.RaggrCorrente = (listView1.SelectedItem as TaglieColoriRaggruppamenti).Clone() as TaglieColoriRaggruppamenti;
            // Set the same way by AggiungiRaggr and cleared by DopoRaggr after each save or
            // delete.
            model.RaggrCorrenteModificabile = true;
        }
    }
}
