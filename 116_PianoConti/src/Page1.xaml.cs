/*
 * Makes one view-model over a new provider and puts a UCPianoConti built on it in zenrelorGrid1,
 * with the control also pushed onto the view-model's control stack.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

using PianoConti.VVModel;
using PianoConti.DataAccess;
using Controlli;

namespace PianoConti
{
    public partial class Page1
    {
        private PianoContiVVM model = null;
        public Page1()
        {
            InitializeComponent();
            PianoContiProvider prov = new PianoContiProvider();
            model = new PianoContiVVM(prov);

            var uc = new UCPianoConti(model);
            // A new stack of initial capacity 20 replaces any earlier one, so the root control
            // sits at its bottom.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
          }
    }

}
