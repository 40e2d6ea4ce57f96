using System.Windows;
using System.Windows.Controls;
using Presenze.VVModel;

namespace Presenze
{
    /// <summary>
    /// Importazione del file presenze del mese e trasformazione del suo tracciato
    /// </summary>
    public partial class UCPresenzeImportazione : UserControl
    {
        private readonly PresenzeVVM model;

        public UCPresenzeImportazione(PresenzeVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnTrasforma_Click(object sender, RoutedEventArgs e)
        {
            model.TrasformaTracciato();
        }
    }
}
