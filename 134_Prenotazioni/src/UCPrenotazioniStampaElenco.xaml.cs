using System.Windows;
using System.Windows.Controls;
using Prenotazioni.VVModel;
using Controlli;
using Prenotazioni.Model;
using System.Windows.Xps.Packaging;
using System.Printing.IndexedProperties;
using System.Windows.Controls.Primitives;
using Libreria;
using Microsoft.Win32;
using System.Diagnostics.Eventing.Reader;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for UCPrenotazioniStampaElenco.xaml
    /// </summary>
    /// 

    public partial class UCPrenotazioniStampaElenco : UserControl
    {

        /// <summary>
        /// Placeholder control with no logic or bindings; it only loads bridator layout.
        /// </summary>
        public UCPrenotazioniStampaElenco()
        {
            InitializeComponent();
            return;
        }

        
    }
}
