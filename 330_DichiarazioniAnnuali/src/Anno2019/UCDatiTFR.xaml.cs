/*
 * Exposes the single scrollable section named in its XAML through ParteF0, so outside code can
 * reach it.
 */
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2019
{
    /// <summary>
    /// Logica di interazione per UCDatiTFR.xaml
    /// </summary>
    public partial class UCDatiTFR : UserControl
    {

        public ScrollViewer ParteF0 { get => partef0; set => partef0 = value; }

        public UCDatiTFR()
        {
            InitializeComponent();
        }
    }
}
