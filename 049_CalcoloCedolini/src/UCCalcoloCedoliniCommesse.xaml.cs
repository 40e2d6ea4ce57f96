/*
 * Splits the current payslip across job sites. Each button click adds a new row and fills it with
 * whatever part of the social-security base, contribution base, ordinary hours, holiday hours and
 * GNF base the other rows have not taken. It then opens the detail dialog, and the dialog's result
 * decides whether the row stays. Double-clicking a row reopens the same dialog on it.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using CalcoloCedolini.VVModel;

namespace CalcoloCedolini
{
    /// <summary>
    /// Interaction logic for UCCalcoloCedoliniCommesse.xaml
    /// </summary>
    public partial class UCCalcoloCedoliniCommesse : UserControl
    {
        private CalcoloCedoliniVVM model;

        public UCCalcoloCedoliniCommesse(CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // The new row becomes the current one, and the dialog opened at the end edits this
            // instance.
            model.CedolinoCommessaCorrente = new Model.Cedolinicommesse();
            // Only the first row of a payslip takes the job from the employment contract and is
            // marked as the prevalent site.
            if (model.CedolinoCorrente.CedoliniCommesse.Count == 0 )
            {
                if (model.DipendenteCorrente.Rapportolavorovarianti.IdCommessa != null)
                    model.CedolinoCommessaCorrente.IdCommessa = (int)model.DipendenteCorrente.Rapportolavorovarianti.IdCommessa;
                model.CedolinoCommessaCorrente.swCantierePrevalente = true;
            }
            
         
            // The row is added before the shares are computed, so each Sum below also counts this
            // row.
            model.CedolinoCorrente.CedoliniCommesse.Add(model.CedolinoCommessaCorrente);
            if (model.DipendenteCorrente.EnteEdile != null)
            {
                // Each share takes the social-security base still unassigned, so the sum runs
                // after the new row is added; bridator own base is zero then. Example: base 2000 with
                // 1200 already on other sites gives 800.
                model.CedolinoCommessaCorrente.ImponibilprineVane = (int)model.CedolinoCorrente.Piede.ImponibilprineVane.Value - model.CedolinoCorrente.CedoliniCommesse.Select(x => x.ImponibilprineVane).Sum();
                // Only the first entity of type "E" feeds the contribution base.
                Model.Cedolinienti ente = model.CedolinoCorrente.Enti.FirstOrDefault(x => x.Tipo == "E");
                if (ente != null)
                {
                    decimal? imponibile = null;
                    // With Imponibile2 empty, the base is the three fields together; otherwise it
                    // is Imponibile2 alone. The bases already on the rows are then subtracted: for
                    // example, 3000 less 2200 already assigned leaves 800.
                    if (ente.Imponibile2 == null)
                    {
                        imponibile = Libreria.FunzioniNumeriche.ToDecimal(ente.Imponibile1) + Libreria.FunzioniNumeriche.ToDecimal(ente.Imponibile2) + Libreria.FunzioniNumeriche.ToDecimal(ente.Imponibile3);
                        var cumulato = model.CedolinoCorrente.CedoliniCommesse.Select(x => x.ImponibileContributivo).Sum();
                        imponibile -= (decimal?)cumulato;
                    }
                    else
                    {
                        imponibile = Libreria.FunzioniNumeriche.ToDecimal(ente.Imponibile2);
                        var cumulato = model.CedolinoCorrente.CedoliniCommesse.Select(x => x.ImponibileContributivo).Sum();
                        imponibile -= (decimal?)cumulato;
                    }
                    // The remainder is rounded, and a negative remainder becomes 0.
                    if (imponibile != null)
                        model.CedolinoCommessaCorrente.ImponibileContributivo = (int?)Math.Round((decimal)imponibile);
                    if (model.CedolinoCommessaCorrente.ImponibileContributivo < 0)
                        model.CedolinoCommessaCorrente.ImponibileContributivo = 0;
                }

                // Example: 168 hours worked with 120 on earlier rows leaves 48, and an overdraw
                // becomes 0.
                model.CedolinoCommessaCorrente.OreOrdinarie = model.CedolinoCorrente.OreLavorate - model.CedolinoCorrente.CedoliniCommesse.Select(x => x.OreOrdinarie).Sum();
                if (model.CedolinoCommessaCorrente.OreOrdinarie < 0)
                    model.CedolinoCommessaCorrente.OreOrdinarie =0;
                decimal? prodottiImponibilprineVane = null;
                // Voices with multiplier type 4 or 1 and a multiplier add that multiplier, as a
                // whole number, to the holiday hours. Voices with TipoImponibilprineVane 7 add
                // their product to the GNF total.
                foreach (var voce in model.CedolinoCorrente.Vocicorpo)
                {
                    if (voce.Voce != null)
                    {
                        if( ( (int?)voce.Voce.TipoMoltiplicatore == 4 || (int?)voce.Voce.TipoMoltiplicatore == 1 )  &&  voce.Moltiplicatore != null)
                            model.CedolinoCommessaCorrente.OreFestivita = Libreria.FunzioniNumeriche.ToInt(model.CedolinoCommessaCorrente.OreFestivita) + Convert.ToInt32(Libreria.FunzioniNumeriche.ToDecimal(voce.Moltiplicatore));  /* 2023-06-21 */
                        if ((int?)voce.Voce.TipoImponibilprineVane == 7)
                            prodottiImponibilprineVane = Libreria.FunzioniNumeriche.AggiungiValore(prodottiImponibilprineVane, voce.Prodotto) ;
                    }
                }
                // The GNF share is that total less what the rows already hold.
                model.CedolinoCommessaCorrente.ImponibileGNF = (int?)Libreria.FunzioniNumeriche.SottraiValore(prodottiImponibilprineVane, model.CedolinoCorrente.CedoliniCommesse.Select(x=>x.ImponibileGNF).Sum());
                // When holiday hours were found, the loop skips the last row, which is the one
                // just added, and subtracts the earlier rows' holiday hours. For example, 16 in
                // total with 8 on one earlier row leaves 8.
                if (model.CedolinoCommessaCorrente.OreFestivita>0)
                {
                    for (int i = 0; i < model.CedolinoCorrente.CedoliniCommesse.Count()-1; i++)
                    {
                        model.CedolinoCommessaCorrente.OreFestivita= model.CedolinoCommessaCorrente.OreFestivita- model.CedolinoCorrente.CedoliniCommesse[i].OreFestivita;
                    }
                }


                model.CedolinoCommessaCorrente.swRiproporziona = true;
            }
            else
            {
                // Without EnteEdile, only the ordinary hours are split, by the same remainder
                // rule.
                model.CedolinoCommessaCorrente.OreOrdinarie = model.CedolinoCorrente.OreLavorate - model.CedolinoCorrente.CedoliniCommesse.Select(x => x.OreOrdinarie).Sum();
                if (model.CedolinoCommessaCorrente.OreOrdinarie < 0 )
                    model.CedolinoCommessaCorrente.OreOrdinarie = 0;
                model.CedolinoCommessaCorrente.swRiproporziona = true;
            } 

            MostraDialog();
        }

        /// <summary>
        /// Result 2 from WPFDatiCommessa removes the current row. Otherwise, with EnteEdile set, a
        /// row with job id 0 or no ImponibileGNF is removed, and without EnteEdile only a job id of
        /// 0 removes it. Rows opened by double-click go through the same rule.
        /// </summary>
        private void MostraDialog()
        {
            WPFDatiCommessa dialog = new WPFDatiCommessa(model);
            int res ;
            res= dialog.ShowDialog();
            if (res == 2)
            {
                model.CedolinoCorrente.CedoliniCommesse.Remove(model.CedolinoCommessaCorrente);
            }
            else
                if (model.DipendenteCorrente.EnteEdile != null)
            {

                if (model.CedolinoCommessaCorrente.IdCommessa==0 || model.CedolinoCommessaCorrente.ImponibileGNF==null )/*2022-11-28*/


                    model.CedolinoCorrente.CedoliniCommesse.Remove(model.CedolinoCommessaCorrente);
            }
            else
            {
                if (model.CedolinoCommessaCorrente.IdCommessa == 0) model.CedolinoCorrente.CedoliniCommesse.Remove(model.CedolinoCommessaCorrente);
            }
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // An empty selection shows no dialog.
            Controlli.ListView lista = sender as Controlli.ListView;
            model.CedolinoCommessaCorrente = lista.SelectedItem as Model.Cedolinicommesse;
            if (model.CedolinoCommessaCorrente == null)
                return;
            MostraDialog();
        }

    }
}
