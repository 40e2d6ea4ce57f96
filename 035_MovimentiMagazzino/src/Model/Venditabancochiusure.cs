/*
 * Holds a cash count made of an opening amount, receipts, deposits, withdrawals and piece counts
 * for each euro coin and note, with totals derived from them. Every setter raises a change
 * notification through OnPropertyChanged from the base class. Each input setter first runs
 * CalcoloDistinta, which rebuilds all derived fields from the current inputs. The inputs are
 * Apertura, TotaleIncassi, Prelievi, Versamenti and the fifteen count properties. The derived
 * fields are the per-denomination values, SaldoCassa, FondoCassa, TotaleDistinta and Differenza;
 * their setters are public but only notify. Once the inputs are set, the derived values depend
 * only on them and not on the order of assignment.
 */
using Libreria;
using System;

namespace MovimentiMagazzino.Model
{
    public class Venditabancochiusure : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }

        private string username;

        [LunghezzaMax(20)]
        public string Username
        {
            get { return username; }
            set { username = value; OnPropertyChanged(nameof(Username)); }
        }

        /// <summary>
        /// Date and time of day are kept in separate properties, and neither setter triggers a
        /// recalculation.
        /// </summary>
        private DateTime datachiusura;

        public DateTime DataChiusura
        {
            get { return datachiusura; }
            set { datachiusura = value; OnPropertyChanged(nameof(DataChiusura)); }
        }

        private TimeSpan orachiusura;

        public TimeSpan OraChiusura
        {
            get { return orachiusura; }
            set { orachiusura = value; OnPropertyChanged(nameof(OraChiusura)); }
        }

        /// <summary>
        /// Opening amount; null is allowed and is passed unchanged to the library helper that
        /// starts SaldoCassa.
        /// </summary>
        private decimal? apertura;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? Apertura
        {
            get { return apertura; }
            // Calls CalcoloDistinta before raising bridator own notification, so the derived fields are
            // already up to date when listeners react to the change.
            set { apertura = value; CalcoloDistinta(); OnPropertyChanged(nameof(Apertura)); }
        }

        private decimal? totaleincassi;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TotaleIncassi
        {
            get { return totaleincassi; }
            // Besides triggering recalculation, this value feeds both SaldoCassa and FondoCassa,
            // so it is the one input that reaches Differenza through two paths.
            set { totaleincassi = value; CalcoloDistinta(); OnPropertyChanged(nameof(TotaleIncassi)); }
        }

        /// <summary>
        /// Stored and notified only: its setter does not run CalcoloDistinta and nothing in this
        /// class reads it, so it plays no part in SaldoCassa, FondoCassa or Differenza.
        /// </summary>
        private decimal? totaleincassi99;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TotaleIncassi99
        {
            get { return totaleincassi99; }
            set { totaleincassi99 = value; OnPropertyChanged(nameof(TotaleIncassi99)); }
        }


        /// <summary>
        /// Withdrawals are the only input passed to SottraiValore; the other amounts go through
        /// AggiungiValore.
        /// </summary>
        private decimal? prelievi;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? Prelievi
        {
            get { return prelievi; }
            set { prelievi = value; CalcoloDistinta(); OnPropertyChanged(nameof(Prelievi)); }
        }

        private decimal? versamenti;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? Versamenti
        {
            get { return versamenti; }
            set { versamenti = value; CalcoloDistinta(); OnPropertyChanged(nameof(Versamenti)); }
        }

        /// <summary>
        /// Piece counts are nullable. Null means not entered and leaves the matching Valore
        /// property null, while 0 gives a value of 0.
        /// </summary>
        private int? cent1;

        [CifreIntere(3)]
        public int? Cent1
        {
            get { return cent1; }
             // CalcoloDistinta has already raised ValoreCent1's notification when it assigned it,
             // so listeners get that notification once more here, after Cent1's own.
             set { cent1 = value; CalcoloDistinta(); OnPropertyChanged(nameof(Cent1)); OnPropertyChanged(nameof(ValoreCent1)); }
        }

        private int? cent2;

        [CifreIntere(3)]
        public int? Cent2
        {
            get { return cent2; }
            set { cent2 = value; CalcoloDistinta(); OnPropertyChanged(nameof(Cent2)); OnPropertyChanged(nameof(ValoreCent2)); }
        }

        private int? cent5;


        [CifreIntere(3)]
        public int? Cent5
        {
            get { return cent5; }
            set { cent5 = value; CalcoloDistinta(); OnPropertyChanged(nameof(Cent5)); OnPropertyChanged(nameof(ValoreCent5)); }
        }

        private int? cent10;

        [CifreIntere(3)]
        public int? Cent10
        {
            get { return cent10; }
            set { cent10 = value; CalcoloDistinta(); OnPropertyChanged(nameof(Cent10)); OnPropertyChanged(nameof(ValoreCent10)); }
        }

        private int? cent20;

        [CifreIntere(3)]
        public int? Cent20
        {
            get { return cent20; }
            set { cent20 = value; CalcoloDistinta(); OnPropertyChanged(nameof(Cent20)); OnPropertyChanged(nameof(ValoreCent20)); }
        }

        private int? cent50;


        [CifreIntere(3)]
        public int? Cent50
        {
            get { return cent50; }
            set { cent50 = value; CalcoloDistinta(); OnPropertyChanged(nameof(Cent50)); OnPropertyChanged(nameof(ValoreCent50)); }
        }

        private int? euro1;


        [CifreIntere(3)]
        public int? Euro1
        {
            get { return euro1; }
            set { euro1 = value; CalcoloDistinta(); OnPropertyChanged(nameof(Euro1)); OnPropertyChanged(nameof(ValoreEuro1)); }
        }

        private int? euro2;


        [CifreIntere(3)]
        public int? Euro2
        {
            get { return euro2; }
            set { euro2 = value; CalcoloDistinta(); OnPropertyChanged(nameof(Euro2)); OnPropertyChanged(nameof(ValoreEuro2)); }
        }

        private int? euro5;

        [CifreIntere(3)]
        public int? Euro5
        {
            get { return euro5; }
            set { euro5 = value; CalcoloDistinta(); OnPropertyChanged(nameof(Euro5)); OnPropertyChanged(nameof(ValoreEuro5)); }
        }

        private int? euro10;

        [CifreIntere(3)]
        public int? Euro10
        {
            get { return euro10; }
            set { euro10 = value; CalcoloDistinta(); OnPropertyChanged(nameof(Euro10)); OnPropertyChanged(nameof(ValoreEuro10)); }
        }

        private int? euro20;

        [CifreIntere(3)]
        public int? Euro20
        {
            get { return euro20; }
            set { euro20 = value; CalcoloDistinta(); OnPropertyChanged(nameof(Euro20)); OnPropertyChanged(nameof(ValoreEuro20)); }
        }

        private int? euro50;

        [CifreIntere(3)]
        public int? Euro50
        {
            get { return euro50; }
            set { euro50 = value; CalcoloDistinta(); OnPropertyChanged(nameof(Euro50)); OnPropertyChanged(nameof(ValoreEuro50)); }
        }

        private int? euro100;

        [CifreIntere(3)]
        public int? Euro100
        {
            get { return euro100; }
            set { euro100 = value; CalcoloDistinta(); OnPropertyChanged(nameof(Euro100)); OnPropertyChanged(nameof(ValoreEuro100)); }
        }

        private int? euro200;

        [CifreIntere(3)]
        public int? Euro200
        {
            get { return euro200; }
            set { euro200 = value; CalcoloDistinta(); OnPropertyChanged(nameof(Euro200)); OnPropertyChanged(nameof(ValoreEuro200)); }
        }

        private int? euro500;

        [CifreIntere(3)]
        public int? Euro500
        {
            get { return euro500; }
            set { euro500 = value; CalcoloDistinta(); OnPropertyChanged(nameof(Euro500));  OnPropertyChanged(nameof(ValoreEuro500)); }
        }

        /// <summary>
        /// Derived by CalcoloDistinta from Apertura, TotaleIncassi, Versamenti and Prelievi. Its
        /// setter recomputes nothing, so a value assigned directly is replaced the next time any
        /// input setter runs.
        /// </summary>
        private decimal? saldocassa;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? SaldoCassa
        {
            get { return saldocassa; }
            set { saldocassa = value; OnPropertyChanged(nameof(SaldoCassa)); }
        }


        /// <summary>
        /// Recomputed as a plain copy of TotaleIncassi, which makes it the figure the counted cash
        /// is compared with in Differenza; SaldoCassa is not used there.
        /// </summary>
        private decimal? fondocassa;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? FondoCassa
        {
            get { return fondocassa; }
            set { fondocassa = value; OnPropertyChanged(nameof(FondoCassa)); }
        }

        /// <summary>
        /// Sum of the fifteen Valore properties, rebuilt from null by CalcoloDistinta on every
        /// input change.
        /// </summary>
        private decimal? totaledistinta;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? TotaleDistinta
        {
            get { return totaledistinta; }
            set { totaledistinta = value; OnPropertyChanged(nameof(TotaleDistinta)); }
        }

        /// <summary>
        /// FondoCassa minus TotaleDistinta. It is null whenever either side is null, because the
        /// subtraction uses C# lifted nullable arithmetic.
        /// </summary>
        private decimal? differenza;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? Differenza
        {
            get { return differenza; }
            set { differenza = value; OnPropertyChanged(nameof(Differenza)); }
        }

        /// <summary>
        /// Each Valore property holds count times face value for one denomination. CalcoloDistinta
        /// fills them and then reads them back to sum TotaleDistinta.
        /// </summary>
        private decimal? valorecent1;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreCent1
        {
            get { return valorecent1; }
            set { valorecent1 = value;  OnPropertyChanged(nameof(ValoreCent1)); }
        }

        private decimal? valorecent2;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreCent2
        {
            get { return valorecent2; }
            set { valorecent2 = value; OnPropertyChanged(nameof(ValoreCent2)); }
        }

        private decimal? valorecent5;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreCent5
        {
            get { return valorecent5; }
            set { valorecent5 = value; OnPropertyChanged(nameof(ValoreCent5)); }
        }

        private decimal? valorecent10;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreCent10
        {
            get { return valorecent10; }
            set { valorecent10 = value; OnPropertyChanged(nameof(ValoreCent10)); }
        }

        private decimal? valorecent20;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreCent20
        {
            get { return valorecent20; }
            set { valorecent20 = value; OnPropertyChanged(nameof(ValoreCent20)); }
        }

        private decimal? valorecent50;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreCent50
        {
            get { return valorecent50; }
            set { valorecent50 = value; OnPropertyChanged(nameof(ValoreCent50)); }
        }

        private decimal? valoreeuro1;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreEuro1
        {
            get { return valoreeuro1; }
            set { valoreeuro1 = value; OnPropertyChanged(nameof(ValoreEuro1)); }
        }

        private decimal? valoreeuro2;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreEuro2
        {
            get {  return valoreeuro2; }
            set { valoreeuro2 = value; OnPropertyChanged(nameof(ValoreEuro2)); }
        }

        private decimal? valoreeuro5;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreEuro5
        {
            get { return valoreeuro5; }
            set { valoreeuro5 = value; OnPropertyChanged(nameof(ValoreEuro5)); }
        }

        private decimal? valoreeuro10;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreEuro10
        {
            get { return valoreeuro10; }
            set { valoreeuro10 = value; OnPropertyChanged(nameof(ValoreEuro10)); }
        }

        private decimal? valoreeuro20;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreEuro20
        {
            get { return valoreeuro20; }
            set { valoreeuro20 = value; OnPropertyChanged(nameof(ValoreEuro20)); }
        }

        private decimal? valoreeuro50;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreEuro50
        {
            get { return valoreeuro50; }
            set { valoreeuro50 = value; OnPropertyChanged(nameof(ValoreEuro50)); }
        }

        private decimal? valoreeuro100;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreEuro100
        {
            get { return valoreeuro100; }
            set { valoreeuro100 = value; OnPropertyChanged(nameof(ValoreEuro100)); }
        }

        private decimal? valoreeuro200;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreEuro200
        {
            get { return valoreeuro200; }
            set { valoreeuro200 = value; OnPropertyChanged(nameof(ValoreEuro200)); }
        }

        private decimal? valoreeuro500;

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? ValoreEuro500
        {
            get { return valoreeuro500; }
            set { valoreeuro500 = value; OnPropertyChanged(nameof(ValoreEuro500)); }
        }

        /// <summary>
        /// Recomputes every derived field from the inputs. It writes through the public setters, so
        /// each derived property raises bridator own change notification. Because those setters never
        /// call back into this method, there is no recursion.
        /// </summary>
        private void CalcoloDistinta()
        {
            
            // SaldoCassa is built in three steps through the library helpers: Apertura with
            // TotaleIncassi, then Versamenti, then Prelievi through SottraiValore. Each step
            // reassigns the property, so listeners see one notification per step and only the last
            // holds the final balance.
            SaldoCassa = Libreria.FunzioniNumeriche.AggiungiValore(Apertura, TotaleIncassi);
            SaldoCassa = Libreria.FunzioniNumeriche.AggiungiValore(SaldoCassa, Versamenti);
            SaldoCassa = Libreria.FunzioniNumeriche.SottraiValore(SaldoCassa, Prelievi);

            // Assigning null before the copy raises one notification with null and a second with
            // the TotaleIncassi value. When TotaleIncassi is itself null, FondoCassa ends as null.
            FondoCassa = null;
            FondoCassa = TotaleIncassi;

            // Both are cleared first so the accumulation below starts from null rather than from a
            // total left by an earlier call. Differenza is recomputed at the very end, once
            // TotaleDistinta is complete.
            TotaleDistinta = null;
            Differenza = null;
            // Each value is cleared before the null check, so a count set back to null also clears
            // its value instead of keeping the previous product.
            ValoreCent1 = null;
            if (Cent1 != null)
            {
                // Cent1 is int?, so this is a lifted decimal? multiplication. Example: 37 pieces
                // give 37 * 0.01m = 0.37.
                ValoreCent1 = Cent1 * 0.01m;
            }
            ValoreCent2 = null;
            if (Cent2 != null)
            {
                ValoreCent2 = Cent2 * 0.02m;
            }
            ValoreCent5 = null;
            if (Cent5 != null)
            {
                ValoreCent5 = Cent5 * 0.05m;
            }
            ValoreCent10 = null; ;
            if (Cent10 != null)
            {
                ValoreCent10 = Cent10 * 0.1m;
            }
            ValoreCent20 = null;
            if (Cent20 != null)
            {
                // Example: 7 pieces of 20 cents give 7 * 0.2m = 1.4.
                ValoreCent20 = Cent20 * 0.2m;
            }
            ValoreCent50 = null;
            if (Cent50 != null)
            {
                ValoreCent50 = Cent50 * 0.5m;
            }
            ValoreEuro1 = null;
            if (Euro1 != null)
            {
                // A 1-euro piece is worth bridator count, so the int converts straight to decimal
                // without a multiplication.
                ValoreEuro1 = Euro1;
            }
            ValoreEuro2 = null;
            if (Euro2 != null)
            {
                // For euro denominations the product is computed in int arithmetic and then
                // converted implicitly to decimal?, which is exact for whole euros.
                ValoreEuro2 = Euro2 * 2;
            }
            ValoreEuro5 = null;
            if (Euro5 != null)
            {
                ValoreEuro5 = Euro5 * 5;
            }
            ValoreEuro10 = null;
            if (Euro10 != null)
            {
                ValoreEuro10 = Euro10 * 10;
            }
            ValoreEuro20 = null;
            if (Euro20 != null)
            {
                ValoreEuro20 = Euro20 * 20;
            }
            ValoreEuro50 = null;
            if (Euro50 != null)
            {
                // Example: 3 notes of 50 give 3 * 50 = 150 as an int, stored as 150 in
                // ValoreEuro50.
                ValoreEuro50 = Euro50 * 50;
            }
            ValoreEuro100 = null;
            if (Euro100 != null)
            {
                ValoreEuro100 = Euro100 * 100;
            }
            ValoreEuro200 = null;
            if (Euro200 != null)
            {
                ValoreEuro200 = Euro200 * 200;
            }
            // This is the last denomination. After this block every Valore property reflects the
            // current counts, which the summation below relies on.
            ValoreEuro500 = null;
            if (Euro500 != null)
            {
                ValoreEuro500 = Euro500 * 500;
            }

            // TotaleDistinta starts from the null set above and is folded through AggiungiValore
            // once per denomination, from the smallest coin to the largest note. Each fold
            // reassigns the property and raises its notification, so listeners see the
            // intermediate partial sums before the final total.
            TotaleDistinta = Libreria.FunzioniNumeriche.AggiungiValore(TotaleDistinta, ValoreCent1);
            TotaleDistinta = Libreria.FunzioniNumeriche.AggiungiValore(TotaleDistinta, ValoreCent2);
            TotaleDistinta = Libreria.FunzioniNumeriche.AggiungiValore(TotaleDistinta, ValoreCent5);
            TotaleDistinta = Libreria.FunzioniNumeriche.AggiungiValore(TotaleDistinta, ValoreCent10);
            TotaleDistinta = Libreria.FunzioniNumeriche.AggiungiValore(TotaleDistinta, ValoreCent20);
            TotaleDistinta = Libreria.FunzioniNumeriche.AggiungiValore(TotaleDistinta, ValoreCent50);
            TotaleDistinta = Libreria.FunzioniNumeriche.AggiungiValore(TotaleDistinta, ValoreEuro1);
            TotaleDistinta = Libreria.FunzioniNumeriche.AggiungiValore(TotaleDistinta, ValoreEuro2);
            TotaleDistinta = Libreria.FunzioniNumeriche.AggiungiValore(TotaleDistinta, ValoreEuro5);
            TotaleDistinta = Libreria.FunzioniNumeriche.AggiungiValore(TotaleDistinta, ValoreEuro10);
            TotaleDistinta = Libreria.FunzioniNumeriche.AggiungiValore(TotaleDistinta, ValoreEuro20);
            TotaleDistinta = Libreria.FunzioniNumeriche.AggiungiValore(TotaleDistinta, ValoreEuro50);
            TotaleDistinta = Libreria.FunzioniNumeriche.AggiungiValore(TotaleDistinta, ValoreEuro100);
            TotaleDistinta = Libreria.FunzioniNumeriche.AggiungiValore(TotaleDistinta, ValoreEuro200);
            TotaleDistinta = Libreria.FunzioniNumeriche.AggiungiValore(TotaleDistinta, ValoreEuro500);

            // Example: FondoCassa 300.00 and TotaleDistinta 295.50 give Differenza 4.50. A
            // positive result means the counted total is below FondoCassa, and a negative one
            // means it is above.
            Differenza = FondoCassa - TotaleDistinta;
        }
    }
}
