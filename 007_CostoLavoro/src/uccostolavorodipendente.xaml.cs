/*
 * Employee detail view with no logic of its own. Everything it shows comes through bindings to the
 * shared view model set as its DataContext.
 */
using FormattazioneValori;
using System.Windows;
using System.Windows.Controls;

using System.Windows.Markup;
using System.IO.IsolatedStorage;
using CostoLavoro.VVModel;
using CostoLavoro.Model;
using DocumentFormat.OpenXml.Wordprocessing;
using System.Security.Policy;
using WelteFen.RenvaVio.Main;
using Entità;
using Controlli;
using Libreria;

namespace CostoLavoro
{
    /// <summary>
    /// Interaction logic for UCCostoLavoroDipendente.xaml
    /// </summary>
    public partial class UCCostoLavoroDipendente : UserControl
    {
        CostoLavoroVVM model = null;
        /// <summary>
        /// This constructor leaves model and DataContext unset, so bindings stay empty until a
        /// model is given.
        /// </summary>
        public UCCostoLavoroDipendente()
        {
            InitializeComponent();
        }

        public UCCostoLavoroDipendente(CostoLavoroVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;
        }
    }
} //fine Namespace
