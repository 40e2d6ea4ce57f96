using System.Windows;
using CalcoloCedolini.VVModel;

namespace CalcoloCedolini
{
    /// <summary>
    /// The employee picker of the single-employee calculation: Ok or a double click takes the chosen employee as the current one.
    /// </summary>
    public partial class WPFRicercaDipendente : Window
    {
        private readonly CalcoloCedoliniVVM model;

        public WPFRicercaDipendente(CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void Seleziona()
        {
            if (lstRicerca.SelectedItem == null) return;
            model.DipendenteCorrente = lstRicerca.SelectedItem as Model.Dipendenti;
            DialogResult = true;
        }

        private void lstRicerca_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e) => Seleziona();

        private void btnOk_Click(object sender, RoutedEventArgs e) => Seleziona();

        private void btnEsci_Click(object sender, RoutedEventArgs e) => DialogResult = false;
    }
}
