/*
 * Loads its XAML layout and exposes one scroll region, partef0, through the ParteF0 property so a
 * hosting window can reach and scroll it directly.
 */
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2023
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
