using Microsoft.EntityFrameworkCore;
using Modellicontabili.DataAccess;
using Modellicontabili.Model;
using Modellicontabili.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace Modellicontabili
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {


        /// <summary>
        /// The view-model is created here and shared with every user control pushed onto bridator stack.
        /// </summary>
        ModellicontabiliVVM model = null;

        public ModellicontabiliVVM Model => model;


        public Page1()
        {
            InitializeComponent();

            ModellicontabiliProvider context = new ModellicontabiliProvider();
            model = new ModellicontabiliVVM(context);
            UCModellicontabili finestra = new UCModellicontabili(model);
            // The stack holds the controls shown in this page, with the list control at the
            // bottom; pushing it first keeps it as the base view.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(finestra);
            zenrelorGrid1.Children.Add(finestra);
        }
    }
}
