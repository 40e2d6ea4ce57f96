/*
 * Sets up the page: builds an EstrattoContoProvider, wraps it in the EstrattoContoVVM view-model,
 * and creates the main UCEstrattoConto control around that model. The control is pushed onto the
 * model's ListaUC as its first entry and placed in zenrelorGrid1.
 */
using System.Windows;
using System.Windows.Controls;

using EstrattoConto.DataAccess;
using EstrattoConto.VVModel;

namespace EstrattoConto
{
    public partial class Page1 : Page
    {
        #region Proprietà

        /// <summary>
        /// Exposes the view-model created in the constructor; it is null until then.
        /// </summary>
        public EstrattoContoVVM Model { get { return model; } }
        EstrattoContoVVM model = null;

        #endregion

        #region Costruttori

        public Page1()
        {
            InitializeComponent();

            EstrattoContoProvider cppiProvider = new();
            model = new(cppiProvider);

            // Carica UserControl.
            UCEstrattoConto ucCC = new(model);
            // ListaUC is replaced with a new instance built with argument 20, so anything it held
            // before is dropped.
            model.ListaUC = new(20);
            model.ListaUC.Push(ucCC);
            zenrelorGrid1.Children.Add(ucCC);
        }

        #endregion
    }
}
