using AutoliquidazioneInail.DataAccess;
using AutoliquidazioneInail.VVModel;
using Controlli;
using Gestione_Paghe.DataAccess;
using Libreria;
using LibreriaMsg;
using Microsoft.CodeAnalysis;
using Microsoft.Data.SqlClient;
using Microsoft.Win32;
using System.Collections.Generic;
using System.Printing;
using System.Windows;
using System.Windows.Automation.Peers;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Threading;
using AutoliquidazioneInail.Model;
using System.Data.Common;

/// <summary>
/// Rappresenta la pagina principale 
/// </summary>
namespace AutoliquidazioneInail

{
    /// <summary>
    /// Permette d'impostare un'autoliquidazione Inail
    /// </summary>
    public partial class Page1 : Page
    {
        /// <summary>
        /// Crea un'istanza del viewmodel che comanda questa userControl.
        /// </summary>
        AutoliquidazioneInailVVM model = null;

        /// <summary>
        /// Inizializza i controlli presenti nella page principale e vi associa un nuovo viewmodel
        /// </summary>
        public Page1()
        {
            // The page hosts a single view model shared by every screen of the flow; the first
            // user control is pushed on a stack of screens so later screens can navigate back to
            // it.
            InitializeComponent();
            AutoliquidazioneInailProvider AutoliquidazioneInailProvider = new AutoliquidazioneInailProvider();
            model = new AutoliquidazioneInailVVM(AutoliquidazioneInailProvider);
            UCAutoliquidazioneInail userControl = new(model);
            // The stack must exist before the first push; 20 is only the initial capacity, not a
            // limit on depth.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(userControl);
            // Only the top control of the stack is shown inside the page's grid at start.
            zenrelorGrid1.Children.Add(userControl);

        }
    }
}
