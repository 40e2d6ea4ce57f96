using System.Windows;
using Libreria;
using Main.DataAccess;

namespace Main
{
    /// <summary>
    /// Cambio del gruppo di lavoro (il database dei dati): lo registra per l'utente e lo mostra nella
    /// barra di stato della finestra principale (Tag).
    /// </summary>
    public partial class WPFCambioGruppo : Window
    {
        private readonly CambioGruppoProvider provider = new CambioGruppoProvider();

        public WPFCambioGruppo()
        {
            InitializeComponent();
            lbDatabase.ItemsSource = provider.GetDatabase();
            lbDatabase.SelectedItem = provider.GetDatabaseCorrente();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            if (lbDatabase.SelectedItem is not Model.CambioGruppo.Database database)
                return;
            InfoGlobali.DatabaseCorrente = database.Nome;
            InfoGlobali.GruppoCorrente = database.Nome;
            provider.AggiornaUtenti();
            if (Tag is MainWindow mw)
                mw.sbgruppo.Text = InfoGlobali.DatabaseCorrente;
            DialogResult = true;
        }
    }
}
