/*
 * Hosts the view for the gross TFR advance calculation. The parameterless constructor only builds
 * the XAML, while the other stores the view-model and sets it as the DataContext so that the XAML
 * bindings resolve against it.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using GestioneAnagrafica.DataAccess;
using LibreriaPaghe;
using GestioneAnagrafica.Model;
using Controlli.Command;
using AnticipazioneTFRLorda.Model;
using Libreria.GestioneTabelle;
using AnticipazioneTFRLorda.DataAccess;
using Microsoft.EntityFrameworkCore;
using Main;
using Controlli;
namespace AnticipazioneTFRLorda
{
    /// <summary>
    /// Logica di interazione per UCAnticipazioneTFRLorda.xaml
    /// </summary>
    public partial class UCAnticipazioneTFRLorda : UserControl
    {
        private VVModel.AnticipazioneTFRLordaVVM model = null;

        public UCAnticipazioneTFRLorda()
        {
            InitializeComponent();
        }

        public UCAnticipazioneTFRLorda(VVModel.AnticipazioneTFRLordaVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Without this assignment the XAML bindings have no source, and the parameterless
            // constructor leaves DataContext unset.
            this.DataContext = model;
        }
    }
}
