/*
 * Loads the section markup. Its public model property starts null because the constructor leaves
 * it unset, and only an outside assignment gives it a value.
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
    /// Logica di interazione per UCQuadroSY.xaml
    /// </summary>
    public partial class UCQuadroSY : UserControl
    {
        public DichiarazioniAnnualiVVM model { get; set; }
        public UCQuadroSY()
        {
            InitializeComponent();
        }
    }
}
