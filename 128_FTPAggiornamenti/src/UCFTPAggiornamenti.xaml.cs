/*
 * Edits the shared view model's current update record: when the release box loses focus, the file
 * names and description are filled in from the release, and two buttons ask the view model for
 * download lists.
 */
using FTPAggiornamenti.Model;
using FTPAggiornamenti.VVModel;
using LibreriaWS.WSAttivazioni;
using System.Reflection.PortableExecutable;
using System.Windows;
using System.Windows.Controls;
using static System.Net.Mime.MediaTypeNames;

namespace FTPAggiornamenti
{
    /// <summary>
    /// Logica di interazione per UCFTPAggiornamenti.xaml
    /// </summary>
    public partial class UCFTPAggiornamenti : UserControl
    {
        #region Fields

        /// <summary>
        /// Only the parameterised constructor sets this, and every handler below dereferences it.
        /// </summary>
        private FTPAggiornamentiVVM model = null;

        #endregion Fields

        #region Constructors

        public UCFTPAggiornamenti()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The view model becomes the DataContext, so the text boxes bind to bridator
        /// FTPAggiornamentoCorrente.
        /// </summary>
        public UCFTPAggiornamenti(FTPAggiornamentiVVM model)
        {
            InitializeComponent();
            this.model = model;

            DataContext = model;

        }

        #endregion Constructors

        #region Methods

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus goes to the release box on load so typing can start there at once.
            textBox1.Focus();
        }

        private void textBox1_LostFocus(object sender, RoutedEventArgs e)
        {
            // A blank or whitespace-only release leaves the existing values untouched. For
            // example, release "5.2" gives NomeFile "5.2.zip", NoteFile "5.2.xml", and a
            // description made of the fixed prefix followed by "5.2".
            if (!string.IsNullOrWhiteSpace(model.FTPAggiornamentoCorrente.Release))
            {
                model.FTPAggiornamentoCorrente.NomeFile = model.FTPAggiornamentoCorrente.Release + ".zip";
                model.FTPAggiornamentoCorrente.NoteFile = model.FTPAggiornamentoCorrente.Release + ".xml";
                model.FTPAggiornamentoCorrente.Descrizione = "Aggiornamento Caltadex suite " + model.FTPAggiornamentoCorrente.Release;
            }
        }

        private void Scaricati_Click(object sender, RoutedEventArgs e)
        {
            // The list is produced entirely by the view model; this control only triggers it.
            model.ElencoScaricati();
        }

        private void ScaricatiLicenza_Click(object sender, RoutedEventArgs e)
        {
            model.ElencoScaricatiLicenza();
        }

        #endregion Methods
    }
}
