/*
 * Loads the annotations markup and exposes its note0 scroll viewer through Note0, so outside code
 * can reach that region.
 */
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali.Anno2013
{
    /// <summary>
    /// Logica di interazione per UCAnnotazioni.xaml
    /// </summary>
    public partial class UCAnnotazioni : UserControl
    {
        public ScrollViewer Note0 { get { return note0; } set { note0 = value; } }

        public UCAnnotazioni()
        {
            InitializeComponent();
        }
    }
}
