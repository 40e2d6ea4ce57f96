/*
 * Edits one acconto of the booking through the view model passed to the constructor. That model is
 * also the DataContext, so the bindings and the click handlers work on the same object. The
 * buttons hand off to AggiornaAcconto, CancellaAcconto and EsciPageAccontiGestione on the model.
 * The control itself only switches enabling, visibility and focusability. Choosing a text template
 * copies it into the acconto's document text, asking first if text is already there. Ticking the
 * PDF box fills an empty e-mail address from the linked client's record.
 */
#region Using Directives

using System;
using System.CodeDom.Compiler;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;


#endregion Using Directives

namespace Prenotazioni
{
    #region Using Directives


    #endregion Using Directives

    /// <summary>
    /// Logica di interazione per UCPrenotazioniAccontiGestione.xaml
    /// </summary>
    public partial class UCPrenotazioniAccontiGestione
    {
        /// <summary>
        /// The shared view model: every handler reads and writes through it, and it is the same
        /// instance set as DataContext.
        /// </summary>
        private VVModel.PrenotazioniVVM model;

        public UCPrenotazioniAccontiGestione(VVModel.PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;

            // A null list also disables the combo; the null test comes first, so Count() is never
            // called on null.
            if (model.ListaTestiAcconti == null || model.ListaTestiAcconti.Count() == 1) cmbTestoAcconto.IsEnabled = false; // se c'è un solo testo quello è il default, facciamo in modo che non cambi mai

            // When swConfronto is set, update and delete are disabled and only the exit button
            // stays usable.
            if (model.swConfronto)
            {
                btnCancella.IsEnabled = false;
                btnAggiorna.IsEnabled = false;
            }
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaAcconto();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageAccontiGestione();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaAcconto();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus is set on Loaded, when the element is in the visual tree and can receive it.
            cmbTipoAcconto.Focus();
        }

        private void Sezionale_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The Sezionale field becomes focusable only after a double-click, and nothing in this
            // class turns it back off.
            txtSezionale.Focusable = true;
        }

        private void txtNumeroDocumento_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Double-clicking the number field unlocks the document number and the document date
            // together.
            txtDataDocumento.Focusable = true;
            txtNumeroDocumento.Focusable = true;
        }

        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            // The Clifor id is assigned second, so it overrides the client id. For example, with
            // AnagraficaCliente Id 12, an IdClifor set and swAccontoAgenzia true, the Clifor's
            // IdAnagrafica is used. With neither, the id stays 0 and no lookup happens.
            int idAnagraficaPDF = 0; // verifico prima se c'è un cliente legato a questo acconto, quindi controllo la scheda dell'acconto
            if (model.ItemCorrente.AnagraficaCliente != null) idAnagraficaPDF = model.ItemCorrente.AnagraficaCliente.Id;
            if (model.ItemCorrente.IdClifor.HasValue && model.ItemCorrente.swAccontoAgenzia.GetValueOrDefault()) idAnagraficaPDF = model.ItemCorrente.Clifor.IdAnagrafica;

            // The lookup runs only when PDF is on, no e-mail has been entered yet and an id was
            // found, so an address already typed is never overwritten.
            if (model.swPdf && string.IsNullOrEmpty(model.EmailPdf) && !Libreria.FunzioniNumeriche.IsNullOrZero(idAnagraficaPDF))
            {
                GestioneAnagrafica.Model.Anagrafica anag = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagraficaStampa(idAnagraficaPDF);
                model.EmailPdf = anag.IndirizzoEmail;
            }
        }

        private void cmbTipoAcconto_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // controlliamo ogni volta il tipo testo
            chkPdf.Visibility = Visibility.Hidden;
            lblEmail.Visibility = Visibility.Hidden;
            txtEmail.Visibility = Visibility.Hidden;

            // The controls appear only for TipoDocumento "RF", only when
            // controlloattivazionemodulo returns true for 81 and today's date, and only for an
            // acconto not yet saved (Id 0).
            if (model.AccontoCorrente.TipoDocumento == "RF" && Libreria.Varie.controlloattivazionemodulo(81, DateTime.Today) == true && model.AccontoCorrente.Id == 0)
            {
                chkPdf.Visibility = Visibility.Visible;
                lblEmail.Visibility = Visibility.Visible;
                txtEmail.Visibility = Visibility.Visible;
            }
        }

        private void cmbTestoAcconto_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Returns early when no template is selected or its description is blank, for example
            // when the selection is cleared.
            if (model.TestoAccontoCorrente == null || string.IsNullOrEmpty(model.TestoAccontoCorrente.Descrizione)) return;

            // The confirmation appears only when document text already exists, and its default
            // answer is No, which keeps the old text.
            if (!string.IsNullOrEmpty(model.AccontoCorrente.TestoDocumento))
            {
                if (MessageBox.Show("Cambio il testo dell'acconto?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            }

            // The template's Testo goes through ConvertiTestoEmail and replaces the whole
            // TestoDocumento.
            model.AccontoCorrente.TestoDocumento = model.ConvertiTestoEmail(model.TestoAccontoCorrente.Testo);
        }
    }
}
