namespace DichiarazioniAnnuali.Anno2017
{
    using DichiarazioniAnnuali.Model;
    using DichiarazioniAnnuali.VVModel;
    using Microsoft.EntityFrameworkCore;
    using System.Windows;
    using System.Windows.Controls;


    /// <summary>
    /// Logica di interazione per UCQuadroSY.xaml
    /// </summary>
    public partial class UCQuadroSY : UserControl
    {

        /// <summary>
        /// Model
        /// </summary>
        public DichiarazioniAnnualiVVM model { get; set; }


        /// <summary>
        /// Costruttore di base
        /// </summary>
        public UCQuadroSY()
        {
            // The model property is never assigned here; a host must set it if this panel needs
            // it.
            InitializeComponent();
        }
    }
}
