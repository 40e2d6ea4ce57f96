/*
 * Hosts the management view. The second constructor binds the view to a StampaMalattieVVM by
 * storing it and setting it as DataContext. The parameterless constructor leaves both null, so its
 * bindings have no source until one is assigned.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Microsoft.EntityFrameworkCore.Infrastructure;
using Controlli.Command;
using Microsoft.EntityFrameworkCore;
using System.Security.Principal;
using Microsoft.EntityFrameworkCore.ChangeTracking;
using GestioneAnagrafica.DataAccess;
using StampaMalattieEdili.DataAccess;
using Main;

namespace StampaMalattieEdili
{
    /// <summary>
    /// Logica di interazione per UCStampaMalattieEdiliGestione.xaml
    /// </summary>
    public partial class UCStampaMalattieEdiliGestione : UserControl
    {
        VVModel.StampaMalattieVVM? model = null;
        public UCStampaMalattieEdiliGestione()
        {
            this.InitializeComponent();
        }

        public UCStampaMalattieEdiliGestione(VVModel.StampaMalattieVVM model)
        {
            this.InitializeComponent();

            // Keeps a typed reference next to DataContext, which only holds the view-model as
            // object.
            this.model = model;
            this.DataContext = model;
        }
    }
}
