/*
 * Hosts the technicians module in a WPF page. It builds the data provider and the shared
 * TecniciVVM view-model, creates the list control UCTecnici on that model, pushes it as the first
 * entry of the view-model's ListaUC stack and places it in zenrelorGrid1.
 */
using Controlli;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Microsoft.Win32;
using System.Collections;
using System.Collections.Generic;
using System.Net.NetworkInformation;
using System.Printing;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Resources;
using Microsoft.EntityFrameworkCore;
using Tecnici.DataAccess;
using Tecnici.Model;
using Tecnici.VVModel;

namespace Tecnici
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        TecniciVVM model = null;
        public Page1()
        {
            InitializeComponent();
            TecniciProvider dataprovider = new TecniciProvider();
            model = new TecniciVVM(dataprovider);
            UCTecnici x = new UCTecnici(model);
            // The 20 is only the stack's initial capacity; Stack<T> grows past it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(x);
            zenrelorGrid1.Children.Add(x);
        }
    }
}
