#pragma warning disable CS8625 // Non è possibile convertire un valore letterale Null in un tipo di riferimento che non ammette un valore Null.
#pragma warning disable CS8618 // Variabile non nullable priva di costruttore impostata su un valore Null all'uscita del costruttore.
using CalcoloCedolini.Model;
using CalcoloCedolini.VVModel;
using Controlli;
using Libreria;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Infrastructure;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Input;
namespace CalcoloCedolini.VVModel
{
    public partial class CalcoloCedoliniVVM : INotifyPropertyChanged
    {
        #region methods

        public void CalcolaLordoNetto()
        {
            WPFCalcoloCedoliniNetto wpfnetto = new(this);
            wpfnetto.ShowDialog();
            // A null dialog result is not treated as a cancel.
            if (wpfnetto.DialogResult != null && (bool)!wpfnetto.DialogResult)
                return;
            if (swNettoAggiuntivo == false && ImportoNetto < CedolinoCorrente.Piede.Netto)
                MessageBox.Show("Netto inferiore a quello corrente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
            else if (ImportoNetto == 0)
                MessageBox.Show("Impostare il valore!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
            else if (VoceNetto == null)
                MessageBox.Show("Impostare la voce da utilizzare!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
            else
            {
                decimal nettodautilizzare = ImportoNetto;
                // With an additional net, the target is current net plus the entered amount. That
                // is why the lower-than-current check above applies only to a total net.
                if (swNettoAggiuntivo == true)
                    nettodautilizzare = CedolinoCorrente.Piede.Netto.ToDecimal() + ImportoNetto;
                Cedolinicorpo voce = new() { IdVoce = VoceNetto.Id, Voce = VoceNetto, Tipo="M" , DatoBase = 1000 };
                ListaVocicorpoManuali.Add(voce);
                var cursor = Mouse.OverrideCursor;
                Mouse.OverrideCursor = Cursors.Wait;
                // This flag stays set only while the repeated recalculations run.
                swCalcolaLordodaNetto = true;
                decimal incr = 0;
                decimal divd = (decimal)10000;
                // Search for the gross digit by digit, from steps of 10000 down to 0.01. Each pass
                // adds one step at a time and recalculates the payslip until net reaches the
                // target, then steps back. For example, with a 1500 target, 10000 overshoots and
                // is undone, then 1000 is kept and 2000 is undone.
                for (; divd >= (decimal)0.01; divd /= 10)
                {
                    do
                    {
                        incr += divd;
                        voce.DatoBase = (decimal)incr;
                        voce.Prodotto = incr;
                        CalcoloCedolino();
                    } while (CedolinoCorrente.Piede.Netto < nettodautilizzare);
                    // An exact net match stops the search early, and the item keeps that gross.
                    if (CedolinoCorrente.Piede.Netto == nettodautilizzare)
                        break;
                    // Undo the overshooting step so the next, finer pass starts below the target.
                    // The item itself still holds the last tried amount.
                    incr -= divd;
                }
                swCalcolaLordodaNetto = false;


                UCCalcoloCedoliniCalcolo UCC = new(this);
                FrameCalcolo.Children.Clear();
                FrameCalcolo.Children.Add(UCC);
                Mouse.OverrideCursor = cursor;
            }
        }


        internal decimal? CalcolaCalcoliVoce(ObservableCollection<Vocipagacalcoli> listacalcoli)
        {
            decimal? calcolovoce = (decimal?)null;
            if (listacalcoli != null)
            {
                decimal? valorelet = 0;
                string oper = "";
                foreach (var key in listacalcoli.OrderBy(o => o.Progressivo).ThenBy(o => o.Id))
                {
                    if (key.TipoValore == "C")
                        valorelet = key.Valore;
                    else if ((int)key.Valore > 25 && (int)key.Valore < 36)
                    {
                        // Values 26 to 35 select registers 1 to 10, and the products of the items
                        // in that register are summed.
                        int registo = (int)key.Valore - 25;
                        valorelet = CedolinoCorrente.Vocicorpo.Where(x => x.Voce.Registro == registo).Sum(x => x.Prodotto).ToDecimal();
                    }
                    else
                        valorelet = DipendenteCorrente.Buffer[(int)key.Valore];

                    // The operator applied here is the one read from the previous row. The first
                    // row only loads bridator value.
                    if (oper != "")
                    {
                        switch (oper)
                        {
                            case "+": calcolovoce = calcolovoce + valorelet; break;
                            case "-": calcolovoce = calcolovoce - valorelet; break;
                            case "X": calcolovoce = calcolovoce * valorelet; break;
                            // A zero divisor throws, and a null operand makes the result null.
                            case ":": calcolovoce = calcolovoce / valorelet; break;
                        }
                    }
                    else
                        calcolovoce = valorelet;
                    oper = key.Operazione;
                    if (InfoGlobali.LicenzaUso == "1" && key.Valore == 189)
                        DipendenteCorrente.AliquotaIrpefForzata = valorelet;
                    if (oper == "=")
                        break;
                }
            }
            // The result is rounded to 2 decimals only when it is not null.
            if (calcolovoce != null) calcolovoce = Math.Round((decimal)calcolovoce, 2);
            return calcolovoce;
        }
        #endregion

    }
}
