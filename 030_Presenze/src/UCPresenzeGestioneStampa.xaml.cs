using System.Windows;
using System.Windows.Controls;
using Presenze.VVModel;

namespace Presenze
{
    /// <summary>
    /// Stampa delle presenze di tutti i dipendenti (verticale, orizzontale o del periodo) ed
    /// esportazione del periodo in Excel
    /// </summary>
    public partial class UCPresenzeGestioneStampa : UserControl
    {
        private readonly PresenzeVVM model;

        public UCPresenzeGestioneStampa(PresenzeVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnEsporta_Click(object sender, RoutedEventArgs e)
        {
            model.EsportaPresenzePeriodo();
        }
    }
}
