using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Presenze.ControlliPresenze
{
    /// <summary>
    /// Rigo di un giorno: le ore ordinarie (UCPresenzeGiorno) e i codici presenza
    /// (UCPresenzeGruppoCodice), di cui rilancia gli eventi a chi gestisce la griglia
    /// </summary>
    public partial class UCPresenzeRigo : UserControl
    {
        public event EventHandler AbilitaUCPresenzeCodice;
        public event EventHandler DisabilitaUCPresenzeCodice;
        public event EventHandler VerificaOreUCPresenzeCodice;

        public UCPresenzeRigo(Presenze.Model.Presenze model)
        {
            InitializeComponent();
            DataContext = model;

            UCPresenzeGiorno giorno = new UCPresenzeGiorno(model);
            giorno.VerificaOreUCPresenzeCodice += (s, e) => VerificaOreUCPresenzeCodice?.Invoke(s, e);
            Griglia.Children.Add(giorno);

            UCPresenzeGruppoCodice gruppo = new UCPresenzeGruppoCodice(model);
            foreach (UCPresenzeCodice codice in gruppo.splCodici.Children)
            {
                codice.AbilitaUCPresenzeCodice += (s, e) => AbilitaUCPresenzeCodice?.Invoke(s, e);
                codice.DisabilitaUCPresenzeCodice += (s, e) => DisabilitaUCPresenzeCodice?.Invoke(s, e);
                codice.VerificaOreUCPresenzeCodice += (s, e) => VerificaOreUCPresenzeCodice?.Invoke(s, e);
            }
            Griglia.Children.Add(gruppo);
            System.Windows.Controls.Grid.SetColumn(gruppo, 1);
        }

        /// <summary>
        /// La casella del rigo che perde il fuoco diventa quella corrente, su cui i controlli delle
        /// ore e dei codici lavorano quando la sua uscita li fa partire
        /// </summary>
        private void UserControl_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (e.OriginalSource is UIElement elemento)
                Presenze.LibreriaPresenze.Libreria.Corrente = elemento;
        }
    }
}
