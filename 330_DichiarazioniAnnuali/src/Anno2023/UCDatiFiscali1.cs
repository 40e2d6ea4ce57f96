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
    /// Interaction logic for UCDatiFiscali1.xaml
    /// </summary>
    public partial class UCDatiFiscali1 : UserControl
    {
        public UCDatiFiscali1() 
        {
            InitializeComponent();         
        }
    }
}
