/*
 * Builds the screen in its constructor: a StampaCassaProvider feeds a new StampaCassaVVM, which is
 * passed to a UCStampaCassa placed inside zenrelorGrid1.
 */
using Controlli;
using LibreriaStampe;
using Microsoft.Win32;
using StampaCassa.DataAccess;
using StampaCassa.VVModel;
using System.Windows.Controls;

namespace StampaCassa
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private StampaCassaVVM model = null;
        public Page1()
        {
            InitializeComponent();
            StampaCassaProvider prov = new StampaCassaProvider();
            // Each page instance gets its own provider and model.
            model = new StampaCassaVVM(prov);

            UCStampaCassa corrispettivo = new UCStampaCassa(model);

            zenrelorGrid1.Children.Add(corrispettivo);
        }
    }
}
