/*
 * Shows the booking's general notes, bound to the shared view model. On load it puts the cursor in
 * the notes box only when ItemCorrente.NoteGenerali is null or empty.
 */
#region Using Directives

using System.CodeDom.Compiler;
using System.Windows;
using System.Windows.Controls;


#endregion Using Directives

namespace Prenotazioni
{
    #region Using Directives


    #endregion Using Directives

    /// <summary>
    /// Logica di interazione per UCPrenotazioniAnnotazioni.xaml
    /// </summary>
    public partial class UCPrenotazioniAnnotazioni
    {
        private VVModel.PrenotazioniVVM model;

        public UCPrenotazioniAnnotazioni(VVModel.PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // When notes already exist, focus is left where it is.
            if (string.IsNullOrEmpty(model.ItemCorrente.NoteGenerali)) txtAnnotazioni.Focus();
        }
    }
}
