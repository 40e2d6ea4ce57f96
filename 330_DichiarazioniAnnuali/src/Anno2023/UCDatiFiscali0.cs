/*
 * Code-behind for a WPF user control that only loads its XAML-defined layout through
 * InitializeComponent and adds no logic of its own.
 */
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2023
{
    /// <summary>
    /// Interaction logic for UCDatiFiscali0.xaml
    /// </summary>
    public partial class UCDatiFiscali0 : UserControl
    {
        public UCDatiFiscali0() 
        {
            InitializeComponent();         
        }
    }
}
