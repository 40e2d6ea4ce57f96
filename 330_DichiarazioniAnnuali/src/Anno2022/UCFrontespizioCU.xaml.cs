/*
 * Code-behind for the 2022 CU cover page, built like the main cover page: the model constructor
 * binds the page to the view model, the parameterless one only loads the layout.
 */
using Controlli;
using GestioneAnagrafica.AnagDB;
using GestioneAnagrafica.AnagModel;
using GestioneAnagrafica.GestioneAnagrafica;
using Libreria.Mie_Form;
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali.Anno2022
{
    /// <summary>
    /// Interaction logic for UCFrontespizioCU.xaml
    /// </summary>
    public partial class UCFrontespizioCU : UserControl
    {

        /// <summary>
        /// DataContext makes the XAML bindings read from this model.
        /// </summary>
        public UCFrontespizioCU(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;

        }
        public UCFrontespizioCU()
        {
            InitializeComponent();
        }
       
        #region Campi
        /// <summary>
        /// Null unless the model constructor ran.
        /// </summary>
        private DichiarazioniAnnualiVVM model = null;
        #endregion

    }
}
