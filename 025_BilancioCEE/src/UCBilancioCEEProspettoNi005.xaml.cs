/*
 * Recomputes the totals of a six-row note table held in the shared view-model and checks them
 * against two balance-sheet amounts. Loading the control and each focus loss from a text box run
 * AggiornaTotali. It fills each row's total and the row-3 subtotal, compares the note total with
 * the balance, and colours the shared txtValoreNota red when they differ. It then asks the model
 * to recalculate prospetto 030, with swTotali blocking re-entry while the list refreshes.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Libreria;

namespace BilancioCEE;

public partial class UCBilancioCEEProspettoNi005 : UserControl
{
    private BilancioCEEVVM model = null;

    /// <summary>
    /// True while AggiornaTotali runs, so focus changes caused by bridator own list refresh do not start
    /// a second pass.
    /// </summary>
    public bool swTotali { get; set; }

    public UCBilancioCEEProspettoNi005()
    {
    }

    /// <summary>
    /// Only this constructor loads the XAML and sets the model that every handler below reads,
    /// including its UCBLNI host.
    /// </summary>
    public UCBilancioCEEProspettoNi005(BilancioCEEVVM model)
    {
        InitializeComponent();

        this.model = model;
        DataContext = model;
    }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
        // These controls live on the host held by the model and are shared with the Ni006 to Ni009
        // views, which collapse them again when they load.
        model.UCBLNI.lblQuadratura.Visibility = Visibility.Visible;
        model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Visible;
        model.UCBLNI.txtBilancio.Visibility = Visibility.Visible;
        model.UCBLNI.txtValoreNota.Visibility = Visibility.Visible;

        swTotali = false;
        AggiornaTotali();
    }

    private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
    {
        if (swTotali == false)
        {
            AggiornaTotali();
        }
    }

    private void AggiornaTotali()
    {
        swTotali = true;

        int v01 = 0;
        int v02 = 0;
        int v03 = 0;
        int v04 = 0;
        int v05 = 0;

        // Row 3 is derived, so its values are cleared here before being rebuilt from rows 1 and 2
        // inside the loop.
        foreach (Ceebilancionivalori r in model.ListaProspettoNI.Where(x => x.Ordine == 3).OrderBy(o => o.Ordine).ToList())
        {
            r.Valore01 = null;
            r.Valore02 = null;
            r.Valore03 = null;
            r.Valore04 = null;
            r.Valore05 = null;
        }

        for (int k = 1; k <= 6; k++)
        {
            // First throws when any order from 1 to 6 is missing; if an order appears twice, only
            // its first row is totalled.
            Ceebilancionivalori rigoNI = model.ListaProspettoNI.First(x => x.Ordine == k);

            // Every row except the subtotal gets Valore05 as the sum of bridator four columns. It
            // starts from null, so a row with all columns empty stays empty.
            if (rigoNI.Ordine != 3)
            {
                rigoNI.Valore05 = null;

                rigoNI.Valore05 = FunzioniNumeriche.AggiungiValore(rigoNI.Valore05, rigoNI.Valore01);
                rigoNI.Valore05 = FunzioniNumeriche.AggiungiValore(rigoNI.Valore05, rigoNI.Valore02);
                rigoNI.Valore05 = FunzioniNumeriche.AggiungiValore(rigoNI.Valore05, rigoNI.Valore03);
                rigoNI.Valore05 = FunzioniNumeriche.AggiungiValore(rigoNI.Valore05, rigoNI.Valore04);
            }

            // Rows 1 and 2 feed running column sums, row 3 receives them and resets columns 1 to 4
            // but keeps v05, and row 4 adds only its total. Rows 5 and 6 get a row total but add
            // nothing. Example: totals 100, 50 and 20 on rows 1, 2 and 4 give row 3 a total of 150
            // and a note value of 170.
            switch (rigoNI.Ordine)
            {
                case 1:
                case 2:
                    v01 = v01 + FunzioniNumeriche.ToInt(rigoNI.Valore01);
                    v02 = v02 + FunzioniNumeriche.ToInt(rigoNI.Valore02);
                    v03 = v03 + FunzioniNumeriche.ToInt(rigoNI.Valore03);
                    v04 = v04 + FunzioniNumeriche.ToInt(rigoNI.Valore04);
                    v05 = v05 + FunzioniNumeriche.ToInt(rigoNI.Valore05);
                    break;
                case 3:
                    rigoNI.Valore01 = v01;
                    rigoNI.Valore02 = v02;
                    rigoNI.Valore03 = v03;
                    rigoNI.Valore04 = v04;
                    rigoNI.Valore05 = v05;

                    v01 = 0;
                    v02 = 0;
                    v03 = 0;
                    v04 = 0;
                    break;
                case 4:
                    v05 = v05 + FunzioniNumeriche.ToInt(rigoNI.Valore05);
                    break;
            }

            // Refreshes the list after every row so bound cells show the recomputed values.
            lstProspetto.Items.Refresh();
        }

        model.ValoreBilancio = null;
        model.ValoreNota = null;

        // The balance figure is the Importo of the current balance entry for the trimmed
        // TipoBilancio plus the suffix, summed with the one for the second suffix; First throws if
        // either code is absent from the taxonomy.
        int idTass = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "APBIIIa1").Id;
        model.ValoreBilancio = model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idTass).Importo;

        idTass = model.ListaTassonomia.First(x => x.CodiceCompleto == model.TipoBilancio.Trim() + "APBIIIa2").Id;
        model.ValoreBilancio = model.ValoreBilancio + model.BilancioCorrente.ListaValori.FirstOrDefault(x => x.IdTassonomia == idTass).Importo;

        model.ValoreNota = v05;

        // Zero becomes null on both sides, so zero amounts show as empty fields, and a balance
        // with no amount still matches a note total of 0 because two nulls compare equal.
        if (model.ValoreBilancio == 0)
            model.ValoreBilancio = null;

        if (model.ValoreNota == 0)
            model.ValoreNota = null;

        if (model.ValoreBilancio != model.ValoreNota)
            model.UCBLNI.txtValoreNota.Background = Brushes.Red;
        else
            model.UCBLNI.txtValoreNota.Background = Brushes.White;

        // Runs only once every row, the subtotal and the balance check are up to date.
        model.CalcoloProspetto030();

        swTotali = false;
    }
}
