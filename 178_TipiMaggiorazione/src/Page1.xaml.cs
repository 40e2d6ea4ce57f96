using Libreria;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace TipiMaggiorazione
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        #region ATTRIBUTI
        //VIEW-MODEL
        //campo model
        private VVModel.TipiMaggiorazioneVVM model = null;
        #endregion
        #region CONTRUTTORI
        /// <summary>
        /// One provider and one view-model serve the list control and every management control
        /// opened from it, so all of them bind to the same ListaTipiMaggiorazione instance.
        /// </summary>
        public Page1()
        {
            InitializeComponent();
            //crea provider base dati
            var provider = new DataAccess.TipiMaggiorazioneProvider();
            //crea VVM da passare al costruttore della usercontrol
            model = new VVModel.TipiMaggiorazioneVVM(provider);
            //crea user control
            var UCTipiMaggiorazione = new UCTipiMaggiorazione(model);
            //istanza di una lista che identifica il percorso della user control
            model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
            // ListaUC is set after the list control is built but before it is shown, so it already
            // exists when Aggiungi or Modifica navigate.
            model.ListaUC.Push(UCTipiMaggiorazione);
            //aggiunta user-control alla pagina
            zenrelorGrid1.Children.Add(UCTipiMaggiorazione);


        }
        #endregion

        #region EVENTI
        #endregion

        #region FUNZIONI PRIVATE
        #endregion

        #region COMANDI
        #endregion

        #region FUNZIONI PUBBLICHE
        #endregion
    }
}
