/*
 * Code-behind for the 2022 cover page: one constructor binds the page to the shared declarations
 * view model, the other only loads the layout.
 */
using Controlli;
using GestioneAnagrafica.AnagDB;
using GestioneAnagrafica.AnagModel;
using GestioneAnagrafica.GestioneAnagrafica;
using Libreria.Mie_Form;
using System.Windows;
using System.Windows.Controls;
using System.Xml.Serialization;
using LibreriaPDF;
using Libreria.TelematicoValidator;
using Microsoft.Win32;
using System.Linq.Expressions;
using IO = System.IO;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using LibreriaPaghe;
using LibreriaPaghe.Modelli;
using ControlliTelematici;

namespace DichiarazioniAnnuali.Anno2022
{
    public partial class UCFrontespizio : UserControl
    {
        /// <summary>
        /// Setting DataContext makes the XAML bindings resolve against this model; the model is
        /// also kept in a field.
        /// </summary>
        public UCFrontespizio(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        /// <summary>
        /// DataContext is left unset, so bindings use whatever the parent element supplies.
        /// </summary>
        public UCFrontespizio()
        {
            InitializeComponent();
        }
        #region Campi
        /// <summary>
        /// Stays null when the parameterless constructor is used.
        /// </summary>
        private DichiarazioniAnnualiVVM model = null;
        #endregion

    }
}
