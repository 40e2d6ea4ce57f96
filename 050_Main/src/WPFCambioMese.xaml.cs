using System.Windows;
using Libreria;
using Main.DataAccess;

namespace Main
{
    /// <summary>
    /// Cambio del mese e dell'anno di lavoro: li registra per l'utente e li mostra nella barra di stato.
    /// </summary>
    public partial class WPFCambioMese : Window
    {
        public WPFCambioMese()
        {
            InitializeComponent();
            txtMese.Text = InfoGlobali.MeseCorrente.ToString();
            txtAnno.Text = InfoGlobali.AnnoCorrente.ToString();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            if (!int.TryParse(txtMese.Text, out int mese) || mese < 1 || mese > 12 || !int.TryParse(txtAnno.Text, out int anno) || anno < 1900)
            {
                MessageBox.Show("Mese o anno non validi", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            InfoGlobali.MeseCorrente = mese;
            InfoGlobali.AnnoCorrente = anno;
            new CambioMeseProvider().AggiornaUtenti();
            DialogResult = true;
        }
    }
}
