/*
 * Code-behind for the form that fills one notification card. It shares the SchedeNotificaVVM with
 * the list page, gives it direct references to the list view and surname box, and rebinds the list
 * when the model raises OnScanCompleted. LostFocus handlers tidy and derive personal data: they
 * trim names, copy the birthplace into empty citizenship, residence and document fields, and
 * recompute the postal code. They then rerun ControlloEsenzione, and buttons forward to the model.
 * A document panel shows the scanned image with zoom and rotation sliders, or a browser control
 * for a file the user picks.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using SchedeNotifica.VVModel;

namespace SchedeNotifica
{
    /// <summary>
    /// Logica di interazione per UCSchedeNotificaCompilazione.xaml
    /// </summary>
    public partial class UCSchedeNotificaCompilazione : UserControl
    {
        SchedeNotificaVVM model = null;
        /// <summary>
        /// Builds the UI only; model stays null, so the handlers need the other constructor.
        /// </summary>
        public UCSchedeNotificaCompilazione()
        {
            InitializeComponent();
        }
        public UCSchedeNotificaCompilazione(SchedeNotificaVVM model)
        {
            InitializeComponent();
            // Surname and name are forced to upper case only for these two licence values.
            if (Libreria.InfoGlobali.LicenzaUso == "463" || Libreria.InfoGlobali.LicenzaUso == "121")
            {
                txtCognome.ToUpper = true;
                txtNome.ToUpper = true;
            }
            this.model = model;
            this.DataContext = model;
            // The model holds these controls directly, not through binding.
            this.model.lstSelezione = listView1;
            this.model.txtCognome = txtCognome;

            // The document date fields are shown only for this licence value.
            if (Libreria.InfoGlobali.LicenzaUso == "829")
            {
                lblDataDocumento.Visibility = Visibility.Visible;
                txtDataDocumento.Visibility = Visibility.Visible;
            }
            // In this code-behind the delete button's visibility is decided only here, at
            // construction.
            if (this.model.ProgressivoScheda == 0) btnCancella.Visibility = Visibility.Collapsed;
            model.OnScanCompleted += new SchedeNotificaVVM.ScanCompleted(Model_OnScanCompleted);
            Libreria.EffettiImmagini.RenderTransformImmagini(imgDocumento);
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // On load the image is cleared. Setting the slider raises sldZoom_ValueChanged, which
            // applies 100 to the image, but only if the slider held another value.
            imgDocumento.Source = new BitmapImage();
            sldZoom.Value = 100;
        }
      

        private void Model_OnScanCompleted()
        {
            // ItemsSource is reassigned and refreshed so the list reflects ListaSelezione after a
            // scan.
            listView1.ItemsSource = model.ListaSelezione;
            listView1.Items.Refresh();
            listView1.UpdateLayout();
        }

        private void txtCognomeNome_LostFocus(object sender, RoutedEventArgs e)
        {
            // Each name is trimmed only when Anagrafica and that field are non-null. The combined
            // field is then built from the text boxes as surname, space, name, e.g. "ROSSI" and
            // "MARIO" give "ROSSI MARIO". After that the model's filter is reapplied.
            if (model.ComponenteCorrente.Anagrafica != null && model.ComponenteCorrente.Anagrafica.Cognome != null)
                model.ComponenteCorrente.Anagrafica.Cognome = model.ComponenteCorrente.Anagrafica.Cognome.Trim();
            if(model.ComponenteCorrente.Anagrafica != null && model.ComponenteCorrente.Anagrafica.Nome != null)
                model.ComponenteCorrente.Anagrafica.Nome = model.ComponenteCorrente.Anagrafica.Nome.Trim();
            txtRagionprineVane.Text = txtCognome.Text?.ToString() + " " + txtNome.Text?.ToString();
            model.ImpostaFiltroAnagrafica();
        }

        private void txtComuneLegale_LostFocus(object sender, RoutedEventArgs e)
        {
            // Without a selected residence the method returns early, leaving UltimaResidenza and
            // the exemption check untouched.
            if (cmbResidenza.SelectedValue == null)
                return;
            string comune = cmbResidenza.SelectedValue.ToString();
            if (!string.IsNullOrEmpty(comune))
            {
                // ControlloCap takes the current postal code text and the residence, and its
                // result replaces the text.
                if (comune != null) txtCap.Text = GestioneAnagrafica.Varie.ControlloCap(txtCap.Text.ToString(), comune);
            }
            // The last residence is remembered before the exemption is rechecked for the current
            // component.
            model.UltimaResidenza = comune;
            model.ControlloEsenzione(model.ComponenteCorrente);
        }

        private void btnRicercaAnagrafica_Click(object sender, RoutedEventArgs e)
        {
            GestioneAnagrafica.WPFRicercaAnagrafica wpf = new GestioneAnagrafica.WPFRicercaAnagrafica();
            // A cancelled or non-Anagrafica result casts to null and nothing changes. An Id of 0
            // is also ignored. Otherwise the full record is reloaded by Id and its Id is copied to
            // IdAnagrafica.
            GestioneAnagrafica.Model.Anagrafica an = wpf.ShowDialog() as GestioneAnagrafica.Model.Anagrafica;
            if (an == null) return;
            if (an.Id != 0)
            {
                model.ComponenteCorrente.Anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(an.Id);
                model.ComponenteCorrente.IdAnagrafica = model.ComponenteCorrente.Anagrafica.Id;
            }
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageCompilazione();
        }

        private void cmbLuogoNascita_LostFocus(object sender, RoutedEventArgs e)
        {
            // Focus moves to citizenship only when this handler has just filled it in.
            bool swFocus = false;
            // Anagrafica is dereferenced without a null check, so it must be set before this
            // handler runs.
            if (!string.IsNullOrEmpty(model.ComponenteCorrente.Anagrafica.LuogoNascita))
            { // ha compilato il luogo di nascita
                // A birthplace code starting with "Z" is copied into citizenship, but only when
                // citizenship is empty.
                if (string.IsNullOrEmpty(model.ComponenteCorrente.Anagrafica.Cittadinanza) && model.ComponenteCorrente.Anagrafica.LuogoNascita.StartsWith("Z"))
                {
                    model.ComponenteCorrente.Anagrafica.Cittadinanza = model.ComponenteCorrente.Anagrafica.LuogoNascita;
                    swFocus = true;
                }
                // Residence is filled from the birthplace only when empty. The document place is
                // filled only when empty and swAbilitati is set.
                if (string.IsNullOrEmpty(model.ComponenteCorrente.Anagrafica.ComuneLegale))
                    model.ComponenteCorrente.Anagrafica.ComuneLegale = model.ComponenteCorrente.Anagrafica.LuogoNascita;
                if (string.IsNullOrEmpty(model.ComponenteCorrente.Anagrafica.DocumentoLuogoRilascio) && model.swAbilitati)
                    model.ComponenteCorrente.Anagrafica.DocumentoLuogoRilascio = model.ComponenteCorrente.Anagrafica.LuogoNascita;
                // UltimaNascita is updated only when a birthplace is present.
                model.UltimaNascita = model.ComponenteCorrente.Anagrafica.LuogoNascita;
            }
            if (swFocus)
                cmbCittadinanza.Focus();
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.ModificaComponente();
        }

        private void CheckBox_LostFocus(object sender, RoutedEventArgs e)
        {
            // Leaving the checkbox advances the model to the next component.
            model.ProssimoComponente();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaDati();
        }

        private void btnStampaPrivacy_Click(object sender, RoutedEventArgs e)
        {

        }

        private void btnRecuperofamiliari_Click(object sender, RoutedEventArgs e)
        {
            model.RecuperoFamiliari();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaScheda();
        }

        private void txtDataNascita_LostFocus(object sender, RoutedEventArgs e)
        {
            model.ControlloEsenzione(model.ComponenteCorrente);
        }

        private void cmbResidenza_LostFocus(object sender, RoutedEventArgs e)
        {
        }

        private void lvAnagrafica_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Without a selected AnagraficaScheda the double-click does nothing.
            Model.AnagraficaScheda sc = lvAnagrafica.SelectedItem as Model.AnagraficaScheda;
            if (sc != null)
            {
                string cognome, nome;
                // For this licence value the stay count for the chosen record triggers a warning
                // above 10. For example, 11 shows the message with 11, while 10 shows nothing.
                if (Libreria.InfoGlobali.LicenzaUso=="160")
                {
                    int p = model.VerificaGiorniPermanzaAnno(sc.Id);
                    if (p > 10)
                        MessageBox.Show("Numero di pernotti già effettuati " + p.ToString(), Libreria.InfoGlobali.TitoloMessaggio);
                }
                // The typed names are saved before the stored record replaces Anagrafica. They are
                // restored if the stored ones are empty, sex defaults to "M" when empty, and the
                // exemption is rechecked.
                cognome = model.ComponenteCorrente.Anagrafica.Cognome;
                nome = model.ComponenteCorrente.Anagrafica.Nome;
                model.ComponenteCorrente.Anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(sc.Id);
                if (string.IsNullOrEmpty(model.ComponenteCorrente.Anagrafica.Cognome))
                    model.ComponenteCorrente.Anagrafica.Cognome = cognome;
                if (string.IsNullOrEmpty(model.ComponenteCorrente.Anagrafica.Nome))
                    model.ComponenteCorrente.Anagrafica.Nome = nome;
                if (string.IsNullOrEmpty(model.ComponenteCorrente.Anagrafica.Sesso))
                    model.ComponenteCorrente.Anagrafica.Sesso = "M";
                model.ControlloEsenzione(model.ComponenteCorrente);
            }
        }

        private void btnNuovaAnagrafica_Click(object sender, RoutedEventArgs e)
        {
            // Only Anagrafica is replaced; IdAnagrafica is not touched here.
            model.ComponenteCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
        }

        private void cmbLingua_LostFocus(object sender, RoutedEventArgs e)
        {
            // model.IdLingua receives the component's language through an explicit cast of the
            // nullable value.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(model.ComponenteCorrente.Anagrafica.IdLingua.HasValue))
                model.IdLingua = (int)model.ComponenteCorrente.Anagrafica.IdLingua;
        }

        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            model.ConfermaDati();
        }

        private void acquisizionedocumento(object sender, RoutedEventArgs e)
        {
            // The single-document handler passes true to RichiediScansione, and the multi-document
            // one passes false.
            model.RichiediScansione(true);
        }

        private void acquisizionedocumentomulti(object sender, RoutedEventArgs e)
        {
            model.RichiediScansione(false);
        }
        

        private void visualizzadocumento(object sender, RoutedEventArgs e)
        {
            // When the model has no PDF the user picks a file instead. Otherwise a non-modal
            // viewer window opens.
            string file = model.getpdfDocumento();
            if (file == null )
            {
                ScegliScansione();
                return;
            }
            WPFVisualizzaDocumento NF = new WPFVisualizzaDocumento(file);
            NF.Show();
        }

        private void btnEsenzioneGruppo_Click(object sender, RoutedEventArgs e)
        {
            model.EsenzioneGruppo();
        }

        private void ScegliScansione()
        {
            // Only a selection of exactly one file is used; null or several files change nothing.
            // The browser control is shown, the image grid hidden, the column widened to 700 and
            // the control to 1680.
            string[] sScanSelez = Libreria.Varie.SceltaFile();
            if (sScanSelez != null && sScanSelez.Count() == 1)
            {
                wbDocumento.Navigate(new Uri(sScanSelez[0]));
                wbDocumento.Visibility = Visibility.Visible;
                gridImgdoc.Visibility = Visibility.Collapsed;
                colonnaDocumento.Width = new GridLength(700);
                this.Width = 1680;
            }
        }

        private bool isimage(string filename)
        {
            System.Drawing.Image img;
            // The image is disposed at once. System.Drawing throws OutOfMemoryException for
            // unsupported formats, which maps to false, while other exceptions such as a missing
            // file propagate.
            try
            { using (img = System.Drawing.Image.FromFile(filename)) { }; }
            catch (OutOfMemoryException) { return false; }
            return true;
        }

        private void imgDocumento_MouseWheel(object sender, MouseWheelEventArgs e)
        {
            decimal dd;
            // Setting the slider afterwards raises sldZoom_ValueChanged, which applies the slider
            // value to the image again.
            dd = Libreria.EffettiImmagini.ZoomImmagine(imgDocumento, e.Delta);
            sldZoom.Value = (int)dd * 100;
        }

        private void sldRotazione_ValueChanged(object sender, RoutedPropertyChangedEventArgs<double> e)
        {
            // The rotation angle is read from the slider passed in.
            Libreria.EffettiImmagini.RotazioneImmagine(imgDocumento, sldRotazione);
        }
        private void sldZoom_ValueChanged(object sender, RoutedPropertyChangedEventArgs<double> e)
        {
            Libreria.EffettiImmagini.ZoomImmagine(imgDocumento, sldZoom.Value);
        }
    }
}
