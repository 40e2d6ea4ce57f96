/*
 * Edits one tipo maggiorazione through the view-model that Page1 shares with the list control, so
 * ItemCorrente is the record being created or changed. When the control loads, the description box
 * gets focus with the caret after its text. Changing the type rewrites the description's leading
 * word between MAGGIORAZIONE and STRAORDINARIO to match the chosen code. The exit button hands
 * closing and list reloading back to the view-model.
 */
using Controlli;
using Controlli.Command;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using System;
using System.Windows.Controls;

namespace TipiMaggiorazione
{
    /// <summary>
    /// Interaction logic for UCTipiMaggiorazioneGestione.xaml
    /// </summary>
    public partial class UCTipiMaggiorazioneGestione : UserControl
    {
        #region ATTRIBUTI
        //campo model
        private VVModel.TipiMaggiorazioneVVM model = null;
        #endregion
        #region CONTRUTTORI
        public UCTipiMaggiorazioneGestione()
        {
        }

        public UCTipiMaggiorazioneGestione(VVModel.TipiMaggiorazioneVVM model)
        {
            InitializeComponent();
            // The same instance is kept so the exit button can call EsciPageGestione on it.
            this.model = model;
            //assegnare data-context
            this.DataContext = this.model;
        }
        #endregion

        #region EVENTI


        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            FocusDescrizione();
        }

        /// <summary>
        /// Posiziona il focus alla fine della descrizione
        /// </summary>
        private void FocusDescrizione()
        {
            txtDescrizione.Focus();
            // Puts the caret after the existing text. For example, "MAGGIORAZIONE " gives 14, so
            // typing continues after the prefix and bridator trailing space.
            txtDescrizione.SelectionStart = txtDescrizione.Text.ToString().Length;
        }

        //bottone esci
        private void btnEsci_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            //richiamo la funzione che chiude la PageGestione e mostra la pagina successiva
            model.EsciPageGestione();
        }

        private void ModificaTipo(object sender, SelectionChangedEventArgs  e)
        {
            bool foc = false;

            // Only codes M and S are handled; any other Tipo leaves the description and focus as
            // they are.
            switch (model.ItemCorrente.Tipo)
            {
                case "M":                   
                        if (string.IsNullOrEmpty(model.ItemCorrente.Descrizione))
                        {
                            // An empty description gets the same default prefix, with trailing
                            // space, that a new model starts with.
                            model.ItemCorrente.Descrizione = "MAGGIORAZIONE ";
                            foc = true;
                        }
                        else
                        {
                            // Ordinal comparison is case-sensitive, so a lowercase "straordinario"
                            // prefix is left alone.
                            if (model.ItemCorrente.Descrizione.StartsWith("STRAORDINARIO", StringComparison.Ordinal))
                            {
                                // Replace swaps every occurrence, so "STRAORDINARIO NOTTURNO"
                                // becomes "MAGGIORAZIONE NOTTURNO".
                                model.ItemCorrente.Descrizione = model.ItemCorrente.Descrizione.Replace("STRAORDINARIO", "MAGGIORAZIONE");
                                foc = true;
                            }
                        }
                    
                    break;

                case "S":
                    if (string.IsNullOrEmpty(model.ItemCorrente.Descrizione))
                    {
                        model.ItemCorrente.Descrizione = "STRAORDINARIO ";
                        foc = true;
                    }
                    else
                    {
                        if (model.ItemCorrente.Descrizione.StartsWith("MAGGIORAZIONE", StringComparison.Ordinal))
                        {
                            model.ItemCorrente.Descrizione = model.ItemCorrente.Descrizione.Replace("MAGGIORAZIONE", "STRAORDINARIO");
                            foc = true;
                        }
                    }
                    break;
            }

            // Focus moves only after a rewrite, putting the caret past the new text; otherwise the
            // caret stays where it was.
            if (foc) FocusDescrizione();

        }


        #endregion

        #region FUNZIONI PRIVATE
        #endregion

        #region COMANDI
        #endregion

        #region FUNZIONI PUBBLICHE
        #endregion

    }
}
