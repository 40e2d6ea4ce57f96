/*
 * Loads the section markup and carries a public model property that the constructor never sets, so
 * it stays null until assigned from outside.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using Int = System.Int32;
using Controlli;

namespace DichiarazioniAnnuali.Anno2014
{
    /// <summary>
    /// Logica di interazione per UCQuadroSS.xaml
    /// </summary>
    public partial class UCQuadroSS : UserControl
    {
        public DichiarazioniAnnualiVVM model { get; set; }
        public UCQuadroSS()
        {
            InitializeComponent();
        }
    }
}
