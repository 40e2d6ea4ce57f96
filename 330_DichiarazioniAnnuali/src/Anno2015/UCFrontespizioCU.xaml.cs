/*
 * WPF user control that stores an optional view model in a private field and makes it the
 * DataContext for its bindings.
 */
using Controlli;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using VVModels;

namespace DichiarazioniAnnuali.Anno2015
{
    public partial class UCFrontespizioCU : UserControl
    {
        DichiarazioniAnnualiVVM model = null;

        public UCFrontespizioCU(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Without an argument, model stays null and bindings use the inherited DataContext.
        /// </summary>
        public UCFrontespizioCU()
        {
            InitializeComponent();


        }
    }
}
