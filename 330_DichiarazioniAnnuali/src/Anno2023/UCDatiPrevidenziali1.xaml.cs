/*
 * Loads one section layout from its XAML and adds no logic of its own, so its bindings read the
 * inherited DataContext.
 */
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2023
{
    /// <summary>
    /// Logica di interazione per UCDatiPrevidenziali1.xaml
    /// </summary>
    public partial class UCDatiPrevidenziali1 : UserControl
    {
        public UCDatiPrevidenziali1()
        {
            InitializeComponent();
        }
    }
}
