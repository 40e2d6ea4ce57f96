/*
 * Edit form for the view model's ItemCorrente. Choosing a measure type either fixes the record to
 * one measure, clearing the three descriptions and making their fields unfocusable, or unlocks
 * them for the PERSONAL type. Choosing a number of measures then clears and locks the descriptions
 * beyond that count. Save and delete run through the view model's commands bound in XAML, while
 * Esci and Accorpa call the view model directly.
 */
using Controlli;
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using UnitaMisure.DataAccess;
using UnitaMisure.VVModel;

namespace UnitaMisure
{
    public partial class UCUnitaMisureGestione : UserControl
    {
        private UnitaMisureVVM model = null;

        /// <summary>
        /// Leaves the control without its XAML content and with a null model; only the other
        /// constructor sets them up.
        /// </summary>
        public UCUnitaMisureGestione()
        {
        }
        public UCUnitaMisureGestione(UnitaMisureVVM model):base(){
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtCodice.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void cmbTipounitamisure_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            String x = (String)cmbTipounitamisure.SelectedValue;
            // Branches on the value already stored in ItemCorrente.TipoMisura.
            switch (model.ItemCorrente.TipoMisura)
            {
                // PEZZI and CORPO allow exactly one measure: the combo shows the Id 1 entry ("Una
                // Misura"), which the view model always adds, and NumeroMisure is set to 1.
                case "PEZZI":
                case "CORPO":
                    cmbNumeromisure.Text = model.ListaNumeroMisure.First(x => x.Id == 1).Descrizione;
                    model.ItemCorrente.DescrizioneMisura01 = null;
                    model.ItemCorrente.DescrizioneMisura02 = null;
                    model.ItemCorrente.DescrizioneMisura03 = null;
                    cmbNumeromisure.Focusable = false;
                    txtDescrizionemisura01.Focusable = false;
                    txtDescrizionemisura02.Focusable = false;
                    txtDescrizionemisura03.Focusable = false;
                    model.ItemCorrente.NumeroMisure = 1;
                    break;
                // NumeroMisure is not reset here, so the previous count stays and the
                // number-of-measures handler decides which descriptions remain editable.
                case "PERSONAL":
                    cmbNumeromisure.Focusable = true;
                    txtDescrizionemisura01.Focusable = true;
                    txtDescrizionemisura02.Focusable = true;
                    txtDescrizionemisura03.Focusable = true;
                    break;
                // Any other type leaves the values and focusability as they were.
                default:
                    break;
            }
        }

        private void cmbNumeromisure_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            int selectedValue = 0;
            // With no selection the unboxing cast yields null, so the stored NumeroMisure is used
            // instead.
            if ((int?)cmbNumeromisure.SelectedValue == null)
                selectedValue = model.ItemCorrente.NumeroMisure;
            else
                selectedValue = (int)cmbNumeromisure.SelectedValue;

            // Only PERSONAL types use a variable count; the fixed types are handled when the type
            // changes.
            if (model.ItemCorrente.TipoMisura == "PERSONAL")
            {
                // Choosing 2, for example, clears DescrizioneMisura03 and locks only the third
                // box; values outside 1 to 3 change nothing.
                switch (selectedValue)
                {
                    case 1:
                        model.ItemCorrente.DescrizioneMisura02 = null;
                        model.ItemCorrente.DescrizioneMisura03 = null;
                        txtDescrizionemisura01.Focusable = true;
                        txtDescrizionemisura02.Focusable = false;
                        txtDescrizionemisura03.Focusable = false;
                        break;
                    case 2:
                        model.ItemCorrente.DescrizioneMisura03 = null;
                        txtDescrizionemisura01.Focusable = true;
                        txtDescrizionemisura02.Focusable = true;
                        txtDescrizionemisura03.Focusable = false;
                        break;
                    case 3:
                        txtDescrizionemisura01.Focusable = true;
                        txtDescrizionemisura02.Focusable = true;
                        txtDescrizionemisura03.Focusable = true;
                        break;
                }
            }
        }

        private void btnAccorpa_Click(object sender, RoutedEventArgs e)
        {
            model.Accorpa();
        }
    }
}
