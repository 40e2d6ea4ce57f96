using System.Windows;

namespace Main
{
    /// <summary>
    /// Richiamo di un programma o di un comando interno per nome (o per alias).
    /// </summary>
    public partial class WPFExtempor : Window
    {
        public WPFExtempor()
        {
            InitializeComponent();
        }

        public bool CercaAlias
        {
            get => chkCercaAlias.IsChecked == true;
            set => chkCercaAlias.IsChecked = value;
        }

        public object Programma { get; private set; }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            if (string.IsNullOrWhiteSpace(txtProgramma.Text))
                return;
            Programma = txtProgramma.Text.Trim();
            DialogResult = true;
        }
    }
}
