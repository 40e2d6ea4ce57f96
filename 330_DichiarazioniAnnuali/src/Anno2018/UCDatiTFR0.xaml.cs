/*
 * Loads its XAML layout; no data, handlers or state are defined in code here.
 */
using System.Windows;
using DichiarazioniAnnuali.VVModel;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2018
{
    /// <summary>
    /// Interaction logic for UCDatiTFR0.xaml
    /// </summary>
    public partial class UCDatiTFR0 : UserControl
    {
        public UCDatiTFR0()
        {
            InitializeComponent();
        }
    }
}
