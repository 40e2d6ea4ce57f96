/*
 * Displays an online-payment record by making the record passed to the constructor the view's
 * DataContext.
 */
using System.Windows.Controls;
using Libreria;
using Prenotazioni.Model;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per UCPrenotazioniPagamentiOnline.xaml
    /// </summary>
    public partial class UCPrenotazioniPagamentiOnline : UserControl
    {

        private Libreria.PagamentiOnline pagamento;
        public UCPrenotazioniPagamentiOnline(Libreria.PagamentiOnline pagamento)
        {
            InitializeComponent();
            this.pagamento = pagamento;
            this.DataContext = pagamento;
        }
    }
}
