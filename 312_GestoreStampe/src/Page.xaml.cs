using Controlli;
using GestioneAnagrafica.AbstractClasses;
using GestioneAnagrafica.BusinessObject;
using GestioneAnagrafica.Class;
using GestioneAnagrafica.Collections;
using GestioneAnagrafica.Database;
using GestioneAnagrafica.DBManager;
using GestioneAnagrafica.DBManager.CentroRaccolta;
using GestioneAnagrafica.DBManager.Database;
using GestioneAnagrafica.Logger;
using GestioneAnagrafica.Logger.Logger;
using GestoreStampe.ClassiAusiliarie;
using GestoreStampe.DataAccess;
using GestoreStampe.VVModel;
using Microsoft.Win32;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Controlli.Servizi;
using static GestioneAnagrafica.Class.Enumeratori;

namespace GestoreStampe
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private GestoreStampeVVM model = null;

        public Page1()
        {
            InitializeComponent();

            GestoreStampeProvider gestoreStampeProvider = new GestoreStampeProvider();
            model = new GestoreStampeVVM(gestoreStampeProvider);
            
            UCGestoreStampe ucGestoreStampe = new UCGestoreStampe(model);
            
            // The capacity of 20 is only a starting size, and the stack grows past it. This
            // replaces any stack the model already held and is set only after the view is built.
            model.ListaUC = new Stack<UserControl>(20);
            // The main view stays at the bottom of the stack.
            model.ListaUC.Push(ucGestoreStampe);
            
            // Only the main view enters the grid. Pushing onto ListaUC adds nothing here.
            zenreLorGrid1.Children.Add(ucGestoreStampe);
        }
    }
}
