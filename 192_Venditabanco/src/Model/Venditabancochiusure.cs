/*
 * Holds one closing record and keeps its derived totals in step with its inputs. Almost every
 * input setter stores the value, runs CalcoloDistinta and then raises OnPropertyChanged, so bound
 * views see fresh balances, per-denomination values, the counted total and the difference after
 * each edit. CalcoloDistinta reads the opening amounts, the summary totals, ListaIncassi and
 * ElencoMovimenti, and writes only derived properties whose setters do not recalculate, so there
 * is no recursion. Because each trigger rebuilds everything from current state, inputs can be
 * assigned in any order and the results always reflect the latest values.
 */
using System;
using System.ComponentModel.DataAnnotations;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
namespace Venditabanco.Model
{
    /// <summary>
    /// OnPropertyChanged comes from ZENRELORModel; every setter stores the field first and notifies
    /// afterwards, so a listener reading the property during the notification sees the new value.
    /// </summary>
    public class Venditabancochiusure : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private string username;
        [LunghezzaMax(20)]

        public string Username
        {
            get { return username; }
            set { username = value; OnPropertyChanged("Username"); }
        }

        /// <summary>
        /// Date and time of closing are held in separate properties and neither takes part in any
        /// calculation.
        /// </summary>
        private DateTime datachiusura;

        public DateTime DataChiusura
        {
            get { return datachiusura; }
            set { datachiusura = value; OnPropertyChanged("DataChiusura"); }
        }

        private TimeSpan orachiusura;

        public TimeSpan OraChiusura
        {
            get { return orachiusura; }
            set { orachiusura = value; OnPropertyChanged("OraChiusura"); }
        }

        /// <summary>
        /// The opening, deposit and withdrawal amounts all recalculate on set; the two opening
        /// amounts also seed FondoCassaContanti and FondoCassaPE, not only the two balances.
        /// </summary>
        private decimal? aperturacontanti;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? AperturaContanti
        {
            get { return aperturacontanti; }
            set { aperturacontanti = value; CalcoloDistinta(); OnPropertyChanged("AperturaContanti"); }
        }

        private decimal? aperturape;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? AperturaPE
        {
            get { return aperturape; }
            set { aperturape = value; CalcoloDistinta(); OnPropertyChanged("AperturaPE"); }
        }

        /// <summary>
        /// Enters only SaldoCassaContanti; FondoCassaContanti is built from ListaIncassi instead,
        /// so this total and the list can disagree without either affecting the other.
        /// </summary>
        private decimal? totaleincassicontanti;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TotaleIncassiContanti
        {
            get { return totaleincassicontanti; }
            set { totaleincassicontanti = value; CalcoloDistinta(); OnPropertyChanged("TotaleIncassiContanti"); }
        }

        private decimal? totaleincassipe;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TotaleIncassiPE
        {
            get { return totaleincassipe; }
            set { totaleincassipe = value; CalcoloDistinta(); OnPropertyChanged("TotaleIncassiPE"); }
        }

        /// <summary>
        /// Unlike the other amounts, this setter does not run CalcoloDistinta, and the value takes
        /// part in no derived total.
        /// </summary>
        private decimal? totaleincassi99;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TotaleIncassi99
        {
            get { return totaleincassi99; }
            set { totaleincassi99 = value; OnPropertyChanged("TotaleIncassi99"); }
        }

        /// <summary>
        /// Withdrawals are subtracted from the matching balance and deposits are added to it.
        /// </summary>
        private decimal? prelievicontanti;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? PrelieviContanti
        {
            get { return prelievicontanti; }
            set { prelievicontanti = value; CalcoloDistinta(); OnPropertyChanged("PrelieviContanti"); }
        }

        private decimal? prelievipe;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? PrelieviPE
        {
            get { return prelievipe; }
            set { prelievipe = value; CalcoloDistinta(); OnPropertyChanged("PrelieviPE"); }
        }

        private decimal? versamenticontanti;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? VersamentiContanti
        {
            get { return versamenticontanti; }
            set { versamenticontanti = value; CalcoloDistinta(); OnPropertyChanged("VersamentiContanti"); }
        }

        private decimal? versamentipe;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? VersamentiPE
        {
            get { return versamentipe; }
            set { versamentipe = value; CalcoloDistinta(); OnPropertyChanged("VersamentiPE"); }
        }

        /// <summary>
        /// Counts per coin or note denomination; each setter recalculates, which rewrites the
        /// matching Valore property, e.g. Cent1 = 250 gives ValoreCent1 = 2.50.
        /// </summary>
        private int? cent1;
        [CifreIntere(3)]
        public int? Cent1
        {
            get { return cent1; }
            // Raises the notification for the matching value property as well as for the count, so
            // a bound value column refreshes together with bridator count.
            set { cent1 = value; CalcoloDistinta(); OnPropertyChanged("Cent1"); OnPropertyChanged("ValoreCent1"); }
        }

        private int? cent2;
        [CifreIntere(3)]
        public int? Cent2
        {
            get { return cent2; }
            set { cent2 = value; CalcoloDistinta(); OnPropertyChanged("Cent2"); OnPropertyChanged("ValoreCent2"); }
        }

        private int? cent5;
        [CifreIntere(3)]
        public int? Cent5
        {
            get { return cent5; }
            set { cent5 = value; CalcoloDistinta(); OnPropertyChanged("Cent5"); OnPropertyChanged("ValoreCent5"); }
        }

        private int? cent10;
        [CifreIntere(3)]
        public int? Cent10
        {
            get { return cent10; }
            set { cent10 = value; CalcoloDistinta(); OnPropertyChanged("Cent10"); OnPropertyChanged("ValoreCent10"); }
        }

        private int? cent20;
        [CifreIntere(3)]
        public int? Cent20
        {
            get { return cent20; }
            set { cent20 = value; CalcoloDistinta(); OnPropertyChanged("Cent20"); OnPropertyChanged("ValoreCent20"); }
        }

        private int? cent50;
        [CifreIntere(3)]
        public int? Cent50
        {
            get { return cent50; }
            set { cent50 = value; CalcoloDistinta(); OnPropertyChanged("Cent50"); OnPropertyChanged("ValoreCent50"); }
        }

        private int? euro1;
        [CifreIntere(3)]
        public int? Euro1
        {
            get { return euro1; }
            set { euro1 = value; CalcoloDistinta(); OnPropertyChanged("Euro1"); OnPropertyChanged("ValoreEuro1"); }
        }
        private int? euro2;
        [CifreIntere(3)]
        public int? Euro2
        {
            get { return euro2; }
            set { euro2 = value; CalcoloDistinta(); OnPropertyChanged("Euro2"); OnPropertyChanged("ValoreEuro2"); }
        }
        private int? euro5;
        [CifreIntere(3)]
        public int? Euro5
        {
            get { return euro5; }
            set { euro5 = value; CalcoloDistinta(); OnPropertyChanged("Euro5"); OnPropertyChanged("ValoreEuro5"); }
        }
        private int? euro10;
        [CifreIntere(3)]
        public int? Euro10
        {
            get { return euro10; }
            set { euro10 = value; CalcoloDistinta(); OnPropertyChanged("Euro10"); OnPropertyChanged("ValoreEuro10"); }
        }
        private int? euro20;
        [CifreIntere(3)]
        public int? Euro20
        {
            get { return euro20; }
            set { euro20 = value; CalcoloDistinta(); OnPropertyChanged("Euro20"); OnPropertyChanged("ValoreEuro20"); }
        }
        private int? euro50;
        [CifreIntere(3)]
        public int? Euro50
        {
            get { return euro50; }
            set { euro50 = value; CalcoloDistinta(); OnPropertyChanged("Euro50"); OnPropertyChanged("ValoreEuro50"); }
        }
        private int? euro100;
        [CifreIntere(3)]
        public int? Euro100
        {
            get { return euro100; }
            set { euro100 = value; CalcoloDistinta(); OnPropertyChanged("Euro100"); OnPropertyChanged("ValoreEuro100"); }
        }
        private int? euro200;
        [CifreIntere(3)]
        public int? Euro200
        {
            get { return euro200; }
            set { euro200 = value; CalcoloDistinta(); OnPropertyChanged("Euro200"); OnPropertyChanged("ValoreEuro200"); }
        }
        private int? euro500;

        [CifreIntere(3)]
        public int? Euro500
        {
            get { return euro500; }
            set { euro500 = value; CalcoloDistinta(); OnPropertyChanged("Euro500"); OnPropertyChanged("ValoreEuro500"); }
        }

        /// <summary>
        /// Recomputes every derived property from current state in a fixed order: the two balances,
        /// the two funds, the fifteen denomination values, their total, then the difference. Later
        /// steps read properties written by earlier ones, so TotaleDistinta must follow the Valore
        /// assignments and Differenza must come last. Each step goes through a public setter, so
        /// intermediate values are notified too; for example, SaldoCassaContanti is assigned three
        /// times per call.
        /// </summary>
        private void CalcoloDistinta()
        {
            // SaldoCassaContanti is AperturaContanti plus TotaleIncassiContanti plus
            // VersamentiContanti minus PrelieviContanti, combined with the Libreria helpers called
            // on the nullable values, e.g. 100 + 400 + 50 − 30 = 520.
            SaldoCassaContanti = AperturaContanti.AggiungiValore(TotaleIncassiContanti);
            SaldoCassaContanti = SaldoCassaContanti.AggiungiValore(VersamentiContanti);
            SaldoCassaContanti = SaldoCassaContanti.SottraiValore(PrelieviContanti);

            // Same formula over the PE amounts, kept fully apart from the cash side.
            SaldoCassaPE = AperturaPE.AggiungiValore(TotaleIncassiPE);
            SaldoCassaPE = SaldoCassaPE.AggiungiValore(VersamentiPE);
            SaldoCassaPE = SaldoCassaPE.SottraiValore(PrelieviPE);

            // Reset first so that a null ListaIncassi cannot leave a stale fund from an earlier
            // call; the movement loop below still runs on this null starting value.
            FondoCassaContanti = null;
            // Opening cash plus the Incasso of every row with CodiceIncasso 1; an empty list adds
            // zero, e.g. an opening of 100 and rows of 40 and 60 give 200.
            if (ListaIncassi != null)
                FondoCassaContanti = AperturaContanti.AggiungiValore(ListaIncassi.Where(x => x.CodiceIncasso == 1).Sum(x => x.Incasso));

            // Only movements with PagamentoRegistratoreCassa 1 affect the cash fund. "P" subtracts
            // Importo and "V" adds it, compared exactly, so other codes or types, including
            // lower-case letters, are skipped, e.g. 200 with a P of 30 and a V of 10 gives 180.
            if (ElencoMovimenti != null)
            {
                foreach (var item in ElencoMovimenti)
                {
                    if (item.PagamentoRegistratoreCassa == 1)
                    {
                        if (item.TipoMovimento == "P") FondoCassaContanti = FondoCassaContanti.SottraiValore(item.Importo);
                        if (item.TipoMovimento == "V") FondoCassaContanti = FondoCassaContanti.AggiungiValore(item.Importo);
                    }
                }
            }

            // Mirrors the cash computation with CodiceIncasso 4 and PagamentoRegistratoreCassa 4;
            // the two passes over ElencoMovimenti are independent, so a movement counts toward at
            // most one fund.
            FondoCassaPE = null;
            if (ListaIncassi != null)
                FondoCassaPE = AperturaPE.AggiungiValore(ListaIncassi.Where(x => x.CodiceIncasso == 4).Sum(x => x.Incasso));

            if (ElencoMovimenti != null)
            {
                foreach (var item in ElencoMovimenti)
                {
                    if (item.PagamentoRegistratoreCassa == 4)
                    {
                        if (item.TipoMovimento == "P") FondoCassaPE = FondoCassaPE.SottraiValore(item.Importo);
                        if (item.TipoMovimento == "V") FondoCassaPE = FondoCassaPE.AggiungiValore(item.Importo);
                    }
                }
            }

            // TotaleDistinta is cleared before the values are rebuilt, so the accumulation at the
            // end starts from null rather than from the previous call's total; without this reset
            // each recalculation would add the counts on top of the old sum.
            TotaleDistinta = null;
            Differenza = null;

            // Each value is count times face value, or null when the count is null; a count of
            // zero gives 0, not null, e.g. Cent50 = 7 gives 3.5.
            ValoreCent1 = null;
            if (Cent1 != null)
                ValoreCent1 = Cent1 * (decimal)0.01;

            ValoreCent2 = null;
            if (Cent2 != null)
                ValoreCent2 = Cent2 * (decimal)0.02;

            ValoreCent5 = null;
            if (Cent5 != null)
                ValoreCent5 = Cent5 * (decimal)0.05;

            ValoreCent10 = null;
            if (Cent10 != null)
                ValoreCent10 = Cent10 * (decimal)0.1;

            ValoreCent20 = null;
            if (Cent20 != null)
                ValoreCent20 = Cent20 * (decimal)0.2;

            ValoreCent50 = null;
            if (Cent50 != null)
                ValoreCent50 = Cent50 * (decimal)0.5;

            ValoreEuro1 = null;
            if (Euro1 != null)
                ValoreEuro1 = Euro1 * (decimal)1;

            ValoreEuro2 = null;
            // From here the multiplication is int? arithmetic and the product is converted to
            // decimal? on assignment, e.g. Euro2 = 15 gives 30.
            if (Euro2 != null)
                ValoreEuro2 = Euro2 * 2;

            ValoreEuro5 = null;
            if (Euro5 != null)
                ValoreEuro5 = Euro5 * 5;

            ValoreEuro10 = null;
            if (Euro10 != null)
                ValoreEuro10 = Euro10 * 10;

            ValoreEuro20 = null;
            if (Euro20 != null)
                ValoreEuro20 = Euro20 * 20;

            ValoreEuro50 = null;
            if (Euro50 != null)
                ValoreEuro50 = Euro50 * 50;

            ValoreEuro100 = null;
            if (Euro100 != null)
                ValoreEuro100 = Euro100 * 100;

            ValoreEuro200 = null;
            if (Euro200 != null)
                ValoreEuro200 = Euro200 * 200;

            ValoreEuro500 = null;
            if (Euro500 != null)
                ValoreEuro500 = Euro500 * 500;

            // Folds all fifteen values into TotaleDistinta, starting from the null set above; the
            // Valore properties are read back through their getters, so these lines must stay
            // after every one of them is assigned.
            TotaleDistinta = TotaleDistinta.AggiungiValore(ValoreCent1);
            TotaleDistinta = TotaleDistinta.AggiungiValore(ValoreCent2);
            TotaleDistinta = TotaleDistinta.AggiungiValore(ValoreCent5);
            TotaleDistinta = TotaleDistinta.AggiungiValore(ValoreCent10);
            TotaleDistinta = TotaleDistinta.AggiungiValore(ValoreCent20);
            TotaleDistinta = TotaleDistinta.AggiungiValore(ValoreCent50);

            TotaleDistinta = TotaleDistinta.AggiungiValore(ValoreEuro1);
            TotaleDistinta = TotaleDistinta.AggiungiValore(ValoreEuro2);
            TotaleDistinta = TotaleDistinta.AggiungiValore(ValoreEuro5);
            TotaleDistinta = TotaleDistinta.AggiungiValore(ValoreEuro10);
            TotaleDistinta = TotaleDistinta.AggiungiValore(ValoreEuro20);
            TotaleDistinta = TotaleDistinta.AggiungiValore(ValoreEuro50);
            TotaleDistinta = TotaleDistinta.AggiungiValore(ValoreEuro100);
            TotaleDistinta = TotaleDistinta.AggiungiValore(ValoreEuro200);
            TotaleDistinta = TotaleDistinta.AggiungiValore(ValoreEuro500);

            // Compares the counted notes and coins with FondoCassaContanti only, not with
            // SaldoCassaContanti or any PE amount. Lifted decimal? subtraction makes Differenza
            // null when either side is null, e.g. a fund of 180.00 and a count of 175.50 give
            // 4.50.
            Differenza = FondoCassaContanti - TotaleDistinta;
        }

        private ObservableCollection<ChiusuraIncassi> listaincassi;

        /// <summary>
        /// Supplies the CodiceIncasso 1 and 4 totals for FondoCassaContanti and FondoCassaPE;
        /// assigning null makes both funds start from null.
        /// </summary>
        public ObservableCollection<ChiusuraIncassi> ListaIncassi
        {
            get { return listaincassi; }
            set { listaincassi = value; CalcoloDistinta(); OnPropertyChanged("ListaIncassi"); }
        }

        private ObservableCollection<Venditabancomovimenti> elencomovimenti;

        public ObservableCollection<Venditabancomovimenti> ElencoMovimenti
        {
            get { return elencomovimenti; }
            // As with ListaIncassi, only replacing the whole collection recalculates. Changes to
            // bridator items or membership are not picked up.
            set { elencomovimenti = value; CalcoloDistinta(); OnPropertyChanged("ElencoMovimenti"); }
        }

        /// <summary>
        /// Only stored and notified; CalcoloDistinta never reads it and setting it does not
        /// recalculate.
        /// </summary>
        private ObservableCollection<StampaReparti> listareparti;

        public ObservableCollection<StampaReparti> ListaReparti
        {
            get { return listareparti; }
            set { listareparti = value; OnPropertyChanged("ListaReparti"); }
        }

        /// <summary>
        /// The derived properties from here down are overwritten by every CalcoloDistinta run and
        /// their setters do not recalculate, so a direct assignment lasts only until the next input
        /// change.
        /// </summary>
        private decimal? saldocassacontanti;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? SaldoCassaContanti
        {
            get { return saldocassacontanti; }
            set { saldocassacontanti = value; OnPropertyChanged("SaldoCassaContanti"); }
        }

        private decimal? saldocassape;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? SaldoCassaPE
        {
            get { return saldocassape; }
            set { saldocassape = value; OnPropertyChanged("SaldoCassaPE"); }
        }

        /// <summary>
        /// Unlike SaldoCassaContanti, it is built from ListaIncassi and the register-paid movements
        /// rather than from the summary totals, and it is the side Differenza is measured against.
        /// </summary>
        private decimal? fondocassacontanti;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? FondoCassaContanti
        {
            get { return fondocassacontanti; }
            set { fondocassacontanti = value; OnPropertyChanged("FondoCassaContanti"); }
        }

        private decimal? fondocassape;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? FondoCassaPE
        {
            get { return fondocassape; }
            set { fondocassape = value; OnPropertyChanged("FondoCassaPE"); }
        }

        /// <summary>
        /// The sum of all denomination values, counted in cash only.
        /// </summary>
        private decimal? totaledistinta;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TotaleDistinta
        {
            get { return totaledistinta; }
            set { totaledistinta = value; OnPropertyChanged("TotaleDistinta"); }
        }

        /// <summary>
        /// Positive when FondoCassaContanti exceeds the counted total, negative when the count is
        /// higher.
        /// </summary>
        private decimal? differenza;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? Differenza
        {
            get { return differenza; }
            set { differenza = value; OnPropertyChanged("Differenza"); }
        }

        private decimal? valorecent1;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreCent1
        {
            get { return valorecent1; }
            set { valorecent1 = value; OnPropertyChanged("ValoreCent1"); }
        }

        private decimal? valorecent2;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreCent2
        {
            get { return valorecent2; }
            set { valorecent2 = value; OnPropertyChanged("ValoreCent2"); }
        }

        private decimal? valorecent5;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreCent5
        {
            get { return valorecent5; }
            set { valorecent5 = value; OnPropertyChanged("ValoreCent5"); }
        }

        private decimal? valorecent10;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreCent10
        {
            get { return valorecent10; }
            set { valorecent10 = value; OnPropertyChanged("ValoreCent10"); }
        }

        private decimal? valorecent20;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreCent20
        {
            get { return valorecent20; }
            set { valorecent20 = value; OnPropertyChanged("ValoreCent20"); }
        }

        private decimal? valorecent50;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreCent50
        {
            get { return valorecent50; }
            set { valorecent50 = value; OnPropertyChanged("ValoreCent50"); }
        }

        private decimal? valoreeuro1;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreEuro1
        {
            get { return valoreeuro1; }
            set { valoreeuro1 = value; OnPropertyChanged("ValoreEuro1"); }
        }

        private decimal? valoreeuro2;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreEuro2
        {
            get { return valoreeuro2; }
            set { valoreeuro2 = value; OnPropertyChanged("ValoreEuro2"); }
        }

        private decimal? valoreeuro5;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreEuro5
        {
            get { return valoreeuro5; }
            set { valoreeuro5 = value; OnPropertyChanged("ValoreEuro5"); }
        }

        private decimal? valoreeuro10;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreEuro10
        {
            get { return valoreeuro10; }
            set { valoreeuro10 = value; OnPropertyChanged("ValoreEuro10"); }
        }

        private decimal? valoreeuro20;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreEuro20
        {
            get { return valoreeuro20; }
            set { valoreeuro20 = value; OnPropertyChanged("ValoreEuro20"); }
        }

        private decimal? valoreeuro50;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreEuro50
        {
            get { return valoreeuro50; }
            set { valoreeuro50 = value; OnPropertyChanged("ValoreEuro50"); }
        }

        private decimal? valoreeuro100;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreEuro100
        {
            get { return valoreeuro100; }
            set { valoreeuro100 = value; OnPropertyChanged("ValoreEuro100"); }
        }

        private decimal? valoreeuro200;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreEuro200
        {
            get { return valoreeuro200; }
            set { valoreeuro200 = value; OnPropertyChanged("ValoreEuro200"); }
        }

        /// <summary>
        /// Last of the values summed into TotaleDistinta; a further denomination would need a
        /// recalculating count property, a Valore property, and a line in both the value and the
        /// sum sections of CalcoloDistinta.
        /// </summary>
        private decimal? valoreeuro500;
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreEuro500
        {
            get { return valoreeuro500; }
            set { valoreeuro500 = value; OnPropertyChanged("ValoreEuro500"); }
        }
    }
}
