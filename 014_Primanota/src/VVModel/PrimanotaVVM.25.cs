using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using Libreria;
using Primanota.DataAccess;
using Primanota.VVViews;
using Primanota.Model;

namespace Primanota.VVModel
{
    public partial class PrimanotaVVM : ZENRELORModel
    {
        /// <summary>
        /// Values are fixed numbers, so code that stores or compares them as integers depends on
        /// each member keeping bridator number.
        /// </summary>
        public enum TipoPannello
        {
            Vuoto = 0,
            Certificazione = 1,
            Iva = 2,
            CespitiAC = 3,
            CespitiMV = 4,
            CespitiVE = 5,
            Conti = 6,
            CentriCosto = 7,
            Scadenze = 8,
            Fe = 9,
            Indicatori = 10
        }

        /// <summary>
        /// Fills the foreign e-invoice date only when the entry has none yet, so a date already set
        /// or typed is never overwritten. Nothing happens unless the entry, bridator accounting reason
        /// and the counterparty are all set.
        /// </summary>
        internal void ImpostaDataFeEstero()
        {
            if (PNCorrente != null && PNCorrente.DataFEEstero.IsNullOrZero())
            {
                if (CausaleCorrente != null && CliforCorrente != null)
                {
                    // Only these four document types get a date; for any other type the field
                    // stays empty.
                    switch (CausaleCorrente.TipoDocumento)
                    {
                        case "TD17":
                        case "TD19":
                            // Uses the registration date when the counterparty's legal
                            // municipality code is neither of the two listed codes and the
                            // provider lookup for the entry's year returns true; otherwise it uses
                            // the document date.
                            if (CliforCorrente.ComuneLegale != "Z130" && CliforCorrente.ComuneLegale != "Z106" && provider.GetStati(PNCorrente.Esercizio, CliforCorrente.ComuneLegale))
                                PNCorrente.DataFEEstero = PNCorrente.DataRegistrazione;
                            else
                                PNCorrente.DataFEEstero = PNCorrente.DataDocumento;
                            break;
                        case "TD18":
                        case "TD04":
                            PNCorrente.DataFEEstero = PNCorrente.DataDocumento;
                            break;
                    }
                }
            }
        }

        /// <summary>
        /// Builds the number only when none is set and a foreign date exists, so it is meant to run
        /// after ImpostaDataFeEstero. It reads CausaleCorrente without a null check.
        /// </summary>
        private void CreaNumeroEstero()
        {
            if (string.IsNullOrEmpty(PNCorrente.NumeroFEEstero) && !PNCorrente.DataFEEstero.IsNullOrZero())
            {
                // Example: protocol 15, bis 2, VAT section 1, type TD17 gives "15-2/1/TD17";
                // without a bis it gives "15/1/TD17".
                PNCorrente.NumeroFEEstero = PNCorrente.ProtocolloCEEIva.ToString();
                // A bis value that is null or zero adds no "-" suffix.
                if (!PNCorrente.ProtocolloCEEIvaBis.IsNullOrZero())
                    PNCorrente.NumeroFEEstero += "-" + PNCorrente.ProtocolloCEEIvaBis.Value.ToString();
                PNCorrente.NumeroFEEstero += "/" + CausaleCorrente.SezionaleIVA.ToString() + "/" + CausaleCorrente.TipoDocumento;
            }
        }
    }
}
