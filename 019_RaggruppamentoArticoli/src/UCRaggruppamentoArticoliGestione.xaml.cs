using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Imaging;
using System.IO;
using RaggruppamentoArticoli.Model;
using System.Security.Principal;
using RaggruppamentoArticoli.DataAccess;
using RaggruppamentoArticoli.VVModel;
using Controlli;

namespace RaggruppamentoArticoli
    {
    /// <summary>
    /// Interaction logic for UCRaggruppamentoArticoliGestione.xaml
    /// </summary>
    public partial class UCRaggruppamentoArticoliGestione : UserControl
        {

        // dichiaro viewmodel
        RaggruppamentoArticoliVVM model = null;

        // dichiaro costruttore di classe
        public UCRaggruppamentoArticoliGestione()
            {
            }

        /// <summary>
        /// Used at run time; the parameterless constructor skips InitializeComponent and leaves the
        /// model null, so handlers that touch the model would fail on such an instance.
        /// </summary>
        public UCRaggruppamentoArticoliGestione(RaggruppamentoArticoliVVM model)
            {
            // inizializza componente chiama xaml specificato
            InitializeComponent();

            // setto il mio modello su model creato in costruttore chiamante
            this.model = model;
            // setto il contesto-dati su model
            this.DataContext = this.model;
            // Registering on the view model lets it reach this control, for example to close it
            // from EsciPageGestione.
            model.UCG = this;

        
            } // Fine costruttore

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
            {
            // The image is shown before focusing the description, and it requires ItemCorrente to
            // be set before the control loads.
            VediImmagine();

            txtDescrizione.Focus();

            } // Fine UserControl_Loaded

        private void btnEsci_Click(object sender, RoutedEventArgs e)
            {
             // chiudo pagina
            model.EsciPageGestione();
            } // Fine btnEsci_Click

        private void btnAggiungiimmagine_Click(object sender, RoutedEventArgs e)
            {
            // recupero path e nome file
            string[] criteriNomeFile = Libreria.Varie.SceltaFile();
            // controllo se ho scelto file

            if (criteriNomeFile == null)
                return;
            else
                {
                // Builds the UNC path \\server\share\immagini from the global settings, and
                // creates the folder if it does not exist yet.
                string Cartella = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa+ "\\immagini";
                if (!Directory.Exists(Cartella))
                    {
                    System.IO.Directory.CreateDirectory(@Cartella);
                    }
                // Only the first chosen file is used; the text box holds bridator path.
                txtImmagine.Text = criteriNomeFile[0];

                // The image shown is read from ItemCorrente.Immagine, not from the text box, so it
                // changes only if the text box is bound to that property.
                VediImmagine();
                } // Fine controllo se ho scelto file        

            } // Fine btnAggiungiimmagine_Click

        private void btnCancellaimmagine_Click(object sender, RoutedEventArgs e)
            {

            if (txtImmagine.Text != null)
                {
                string myPath = txtImmagine.Text.ToString();
                if (myPath != null)
                    {
                    txtImmagine.Text = string.Empty;
                    }

                }

            } // Fine btnCancellaimmagine_Click

        private void VediImmagine()
            {
            // An empty or null image name clears the picture.
            if (!string.IsNullOrEmpty(model.ItemCorrente.Immagine))
                {
                string path = model.ItemCorrente.Immagine;
                string Cartella = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\immagini";

                string Immagineperpath = string.Empty;
                if (!string.IsNullOrEmpty(path))
                    {
                    // A path that exists as given is used directly; otherwise it is taken as a
                    // name inside the shared immagini folder, e.g. "a.jpg" becomes
                    // \\server\share\immagini\a.jpg.
                    if (File.Exists(path))
                        Immagineperpath = path;
                    else
                        Immagineperpath = Cartella + "\\" + path;
                    // aggancio immagine a source
                    ImgImmagine.Source = new BitmapImage(new Uri(Immagineperpath));
                    }
                }
            else
                {
                // An empty bitmap replaces any previous image.
                ImgImmagine.Source = new BitmapImage();
                }

            } // Fine VediImmagine

        #region ZoomImmagine

        private void ImgImmagine_MouseWheel(object sender, MouseWheelEventArgs e)
            {
            // The wheel delta sets the zoom direction and amount.
            Libreria.EffettiImmagini.ZoomImmagine(ImgImmagine, e.Delta);
            } // Fine ImgImmagine_MouseWheel


        #endregion ZoomImmagine


        #region Dettaglio

        private void cmbTipo_SelectionChanged(object sender, SelectionChangedEventArgs e)
            {
            // The view model reacts to the new detail type.
            model.SelezionaTipoDettaglio();
            } // Fine cmbTipo_SelectionChanged

        private void lstDettaglio_MouseDoubleClick(object sender, MouseButtonEventArgs e)
            {
            // The new instance is replaced at once by the selection, which may be null.
            Model.Raggruppamentoarticolidettaglio _ritorno = new Model.Raggruppamentoarticolidettaglio(); 
            // recupero item corrente selezionato
            _ritorno = (Model.Raggruppamentoarticolidettaglio)lstDettaglio.SelectedItem;

            // invoco method specifico
            model.ModificaDt(_ritorno); 
            } // Fine lstDettaglio_MouseDoubleClick

        #endregion Dettaglio

        private void btnRicercaBarcode_Click(object sender, RoutedEventArgs e)
            {

            // ricerca barcode
            model.RicercaBarcode();

            } // Fine btnRicercaBarcode_Click
        
        } // Fine class
    } // Fine namespace
