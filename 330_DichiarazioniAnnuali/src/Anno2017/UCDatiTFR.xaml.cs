/*
 * Hosts one panel and exposes a single ScrollViewer, ParteF0, whose field the constructor's markup
 * load assigns. Setting the property changes only the stored reference, not what is displayed.
 */
using System.Windows;
using System.Windows.Controls;

using Controllo;

using CommonClass.Anagrafica;
using DichiarazioniAnnuali;

using CommonClass.Telematico;

namespace DichiarazioniAnnuali.Anno2017
{
    /// <summary>
    /// Logica di interazione per UCDatiTFR.xaml
    /// </summary>
    public partial class UCDatiTFR : UserControl
    {
        public ScrollViewer ParteF0
        {
            get { return partef0; }
            set { partef0 = value; }
        }
        public UCDatiTFR()
        {
            InitializeComponent();
        }
    }
}
