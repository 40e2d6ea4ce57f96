/*
 * Binds the single-item view to the shared VociAmmortamentoVVM and registers it as model.UCVAV; it
 * holds no logic of its own.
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
    /// Interaction logic for UCVociAmmortamentoVoce.xaml
    /// </summary>


    public partial class UCVociAmmortamentoVoce : UserControl
    {
        private VociAmmortamentoVVM model = null;

        public UCVociAmmortamentoVoce(VociAmmortamentoVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;
            // Back-reference the view model uses to reach this control.
            model.UCVAV = this;
        }
    }

}
