/*
 * Builds one shared view model over a new cost-of-labour data provider and creates the first user
 * control bound to it. That control goes in as the bottom entry of the model's control stack and
 * is shown in the page grid.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using FormattazioneValori;
using Libreria;
using DataAccess;
using System.Data.SqlClient;
using System.Collections;

using CostoLavoro.VVModel;

namespace CostoLavoro
{
    /// <summary>
    /// Interaction logic for Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        CostoLavoroVVM model = null;
        public Page1()
        {
            InitializeComponent();
            CostoLavoro.DataAccess.CostoLavoroProvider provider = new CostoLavoro.DataAccess.CostoLavoroProvider();
            model = new CostoLavoroVVM(provider);

            UCCostoLavoro ucCostoLavoro = new UCCostoLavoro(model);
            // The 20 is only the stack's starting capacity, and it grows if more controls are
            // pushed. The stack is created after the control because the control's constructor
            // does not use it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucCostoLavoro);

            zenrelorGrid1.Children.Add(ucCostoLavoro);
        }
    }
}//fine namespace
