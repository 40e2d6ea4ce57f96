/*
 * Binds the group and species view to the shared VociAmmortamentoVVM and registers it as
 * model.UCVAGS; it has no handlers of its own.
 */
using LibreriaContabilita;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using VociAmmortamento.Model;
using VociAmmortamento.VVModel;
using Libreria;

namespace VociAmmortamento
{
    /// <summary>
    /// Interaction logic for UCVociAmmortamentoGruppoSpecie.xaml
    /// </summary>


    public partial class UCVociAmmortamentoGruppoSpecie : UserControl
    {
        private VociAmmortamentoVVM model = null;

        public UCVociAmmortamentoGruppoSpecie(VociAmmortamentoVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;
            // Back-reference the view model uses to reach this control.
            model.UCVAGS = this;
        }
    }

}
