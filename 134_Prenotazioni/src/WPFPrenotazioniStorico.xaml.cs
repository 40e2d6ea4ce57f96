/*
 * Window that displays the PrenotazioniVVM it receives: after InitializeComponent the passed
 * view-model becomes the DataContext, so every binding in the XAML reads from that shared model
 * instance.
 */
using Controlli;
using Libreria;

using Prenotazioni.VVModel;
using Prenotazioni.Model;


using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;

using LibreriaModelStampe;
using System.Windows.Media.Media3D;


namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for WPFPrenotazioniStorico.xaml
    /// </summary>
    public partial class WPFPrenotazioniStorico : System.Windows.Window
    {
        PrenotazioniVVM model;

        public WPFPrenotazioniStorico(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;


        }
    }
}
