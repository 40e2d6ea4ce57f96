/*
 * Builds its XAML content and, when given the statement view model, binds to it. Page1 creates
 * this view with its own model, pushes it onto ListaUC and adds it to its grid.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Delegates;
using GestioneAnagrafica.Model;
using Libreria;
using ProspettiContabili.Data;
using ProspettiContabili.DataAccess;
using ProspettiContabili.Model;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;

namespace ProspettiContabili
    {
    public partial class UCProspettiContabiliVisualizza : UserControl
        {
        #region Variabili locali

        /// <summary>
        /// This stays null if the parameterless constructor is used, and no other member here reads
        /// it.
        /// </summary>
        private VVModel.ProspettiContabiliVVM? model = null;
        #endregion

        #region Sezione - costruttori
        public UCProspettiContabiliVisualizza()
            {
            InitializeComponent();
            }
        /// <summary>
        /// The page passes bridator own model here, so this view's bindings share that instance with the
        /// page.
        /// </summary>
        public UCProspettiContabiliVisualizza(VVModel.ProspettiContabiliVVM model)
            {
            InitializeComponent();

            this.model = model;
            DataContext = this.model;
            }
        #endregion
        }
    }
