using Controlli;
using DichiarazioneRedditi.Model;
using DichiarazioneRedditi.VVModel;
using System.Collections.Generic;
using System.Windows.Controls;
using System.Windows;
using Libreria;
using DichiarazioneRedditi.DataAccess;

namespace DichiarazioneRedditi
{
    /// <summary>
    /// Pagina di avvio di programma
    /// </summary>
    public partial class Page1 : Page
    {
        /// <summary>
        /// One view-model instance is built here and handed to the user control, so page and
        /// control share the same state and stack.
        /// </summary>
        private DichiarazioneRedditiVVM model = null;

        /// <summary>
        /// Costruttore
        /// </summary>
        public Page1()
        {
            InitializeComponent();

            DichiarazioneRedditiProvider idp = new DichiarazioneRedditiProvider();

            model = new DichiarazioneRedditiVVM(idp);

            //creo la userControl e la inserisco nella grid Grid1
            UCDichiarazioneRedditi uc = new UCDichiarazioneRedditi(model);
            // The stack must exist before the push below; the control's constructor does not
            // create it. Capacity 20 is only an initial size, not a limit.
            model.ListaUC = new Stack<UserControl>(20);

            //inserisco la userContaorol nella Lista dello stack
            model.ListaUC.Push(uc);

            //inserisce la userControl (uc) nella Grid del form come primo record
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
