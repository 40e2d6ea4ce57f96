using Controlli;
using SituazioneScadenzeLottiMatricole.DataAccess;
using SituazioneScadenzeLottiMatricole.Model;
using SituazioneScadenzeLottiMatricole.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Media.Animation;

namespace SituazioneScadenzeLottiMatricole
{
    ///<summary>
    /// Gestione della situazione lotti/matricole
    ///</summary>
    public partial class Page1 : Page
    {
        #region Proprietà
        SituazioneScadenzeLottiMatricoleVVM model = null;
        #endregion

        #region Costruttori/Distruttori
        /// <summary>
        /// One view model serves the whole page. Bridator ListaUC stack holds the user controls shown,
        /// with this first control at the bottom as the end of the way back.
        /// </summary>
        public Page1()
        {
            InitializeComponent();

            //creo il provider
            SituazioneScadenzeLottiMatricoleProvider sprovider = new SituazioneScadenzeLottiMatricoleProvider();

            // CREO il view Model***
            model = new SituazioneScadenzeLottiMatricoleVVM(sprovider);


            //creo il primo UC
            UCSituazioneScadenzeLottiMatricole ucsticompgest = new UCSituazioneScadenzeLottiMatricole(model);

            //creo lo stack degli UserControl
            model.ListaUC = new Stack<UserControl>(20);

            //aggiunmgo visibilità per tornare indietro
            model.ListaUC.Push(ucsticompgest);
            // The control is both pushed and placed in the grid. The 20 above is only the stack's
            // starting capacity, not a limit.
            zenrelorGrid1.Children.Add(ucsticompgest);
        }
        #endregion
    }
}
