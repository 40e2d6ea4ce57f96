/*
 * Builds a reduced cash-register receipt object from a dynamic hotel bill record and the settings
 * of the fiscal printer chosen for it. The fiscal number decides whether the receipt is a sale
 * ("V") or a refund/void referring to an earlier receipt. Printer settings are then copied across.
 * The article list is filled in order: header text rows, one row per VAT line, an unpaid-amount
 * row and, for deferred bills, up to four note rows. Deferred or partly unpaid bills get a zero
 * document total. On native printers they are also flagged as not collected, and their payment
 * list is replaced by a single uncollected entry.
 */
using System;

namespace LibreriaStampe.Hotel.ContoHotel
{
    public static partial class Metodi
    {
        private static LibreriaModelStampe.Model.RegistratoreCassa PreparaScontrinoRidotto(dynamic record, Libreria.Model.stampantiruoli registratore)
        {
            // Normalised first so that the later assignment to cassa.swPdf never receives null
            // from the dynamic record.
            if (record.swPdf == null)
                record.swPdf = false;
            LibreriaModelStampe.Model.RegistratoreCassa cassa = new LibreriaModelStampe.Model.RegistratoreCassa();

            if (record.NumeroFiscale != null)
            {
                // An "RS" (refund) or "AN" (void) fiscal number is parsed by fixed position: the
                // date is characters 2–11, the receipt number 12–15, the closure number 17–20 and
                // the serial from 22 on. A shorter or differently laid out string throws here.
                if (record.NumeroFiscale.StartsWith("RS") || record.NumeroFiscale.StartsWith("AN"))
                {
                    cassa.TipoMovimento = record.NumeroFiscale.Substring(0, 2);
                    cassa.DataScontrino = Convert.ToDateTime(record.NumeroFiscale.Substring(2, 10));
                    cassa.NumeroScontrino = Convert.ToInt32(record.NumeroFiscale.Substring(12, 4));
                    cassa.ChiusuraScontrino = Convert.ToInt32(record.NumeroFiscale.Substring(17, 4));
                    cassa.Matricola = record.NumeroFiscale.Substring(22);

                }
                else
                {
                    // With any other fiscal number, or none at all, the receipt is an ordinary
                    // sale stamped with the printer's own serial.
                    cassa.TipoMovimento = "V";
                    cassa.Matricola = registratore.RTMatricola;
                }
            }
            else
            {
                cassa.TipoMovimento = "V";
                cassa.Matricola = registratore.RTMatricola;
            }

            // These defaults hold for non-native printers; only a native printer can switch swNRS
            // and swCopiaCortesia on below.
            cassa.swNRS = false;
            cassa.swPdf = record.swPdf;
            cassa.swCopiaCortesia = false;
            if (registratore.RTswNativo == true)
            {
                // On a native printer, a deferred bill or a nonzero unpaid amount marks the
                // receipt as not collected. Only a deferred bill also asks for a courtesy copy.
                if ((record.swDifferito == true) || (record.CorrispettivoNonPagato != null && record.CorrispettivoNonPagato != 0))
                    cassa.swNRS = true;

                if (record.swDifferito == true)
                    cassa.swCopiaCortesia = true;
            }
            // Enum.Parse throws if RTTipo is null or is not the name of a TipoRegistratoreCassa
            // member. An empty or null port leaves PortaIndirizzoIP at its default instead of
            // failing in Convert.ToInt32.
            cassa.TipoRegistratore = (LibreriaModelStampe.Model.TipoRegistratoreCassa)Enum.Parse(typeof(LibreriaModelStampe.Model.TipoRegistratoreCassa), registratore.RTTipo);
            if (!String.IsNullOrEmpty(registratore.RTPorta))
                cassa.PortaIndirizzoIP = Convert.ToInt32(registratore.RTPorta);
            cassa.IndirizzoIP = registratore.RTIndirizzoIP;
            cassa.NumeroCopie = registratore.RTNumeroCopie;
            cassa.swStampaQuantita = false;
            cassa.ModelloRT = registratore.RTModello;
            cassa.swRidotto = registratore.RTswRidotto;
            cassa.RTswPausaCopiaInterna = registratore.RTswPausaCopiaInterna;
            cassa.swArrotondamento = registratore.RTArrotondamento;
            cassa.TotaleDocumento = record.TotaleDocumento;
            // The document total is zeroed for deferred or unpaid bills whatever the printer type,
            // while record.TotaleDocumento itself is left unchanged.
            if ((record.swDifferito == true) || (record.CorrispettivoNonPagato != null && record.CorrispettivoNonPagato != 0))
                cassa.TotaleDocumento = 0;
            cassa.DataDocumento = record.DataDocumento;
            cassa.Sezionale = record.Sezionale;
            cassa.ListaArticoli = new System.Collections.ObjectModel.ObservableCollection<LibreriaModelStampe.Model.RegistratoreCassaDettaglio>();
            cassa.ListaIncassi = new System.Collections.ObjectModel.ObservableCollection<LibreriaModelStampe.Model.RegistratoreCassaIncasso>();

            // Rows of type "C" carry only a description and no amount: guest name, room, then stay
            // dates.
            if (record.Intestatario != null)
            {
                LibreriaModelStampe.Model.RegistratoreCassaDettaglio riga = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                riga.TipoRigo = "C";
                riga.DescrizioneRigo = record.Intestatario.RagionprineVane;
                cassa.ListaArticoli.Add(riga);
            }

            if (!String.IsNullOrEmpty(record.Camera))
            {
                LibreriaModelStampe.Model.RegistratoreCassaDettaglio riga = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                riga.TipoRigo = "C";
                riga.DescrizioneRigo = "Camera " + record.Camera;
                cassa.ListaArticoli.Add(riga);
            }

            // Both dates must be present and different from DateTime.MinValue, or the stay line is
            // left out. ToShortDateString follows the current culture.
            if (record.DataArrivo != null && record.DataArrivo != DateTime.MinValue && record.DataPartenza != null && record.DataPartenza != DateTime.MinValue)
            {
                LibreriaModelStampe.Model.RegistratoreCassaDettaglio riga = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                riga.TipoRigo = "C";
                riga.DescrizioneRigo = "Arrivo " + ((DateTime)record.DataArrivo).ToShortDateString() + " - Partenza " + ((DateTime)record.DataPartenza).ToShortDateString();
                cassa.ListaArticoli.Add(riga);
            }

            foreach (var item in record.ListaIva)
            {

                LibreriaModelStampe.Model.RegistratoreCassaDettaglio riga = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                // The department is looked up from the VAT code, the property id and the printer's
                // configured serial, not from a serial parsed out of the fiscal number.
                riga.RepartoIva = LibreriaHotel.VarieHotel.GetRepartoIva(item.CodiceIva, record.IdStrutturaRicettiva, registratore.RTMatricola);
                riga.DescrizioneRigo = "REPARTO " + riga.RepartoIva.ToString();
                riga.Quantita = 1;

                // A VAT line whose taxable amount is null or zero adds no row at all, even if its
                // tax is nonzero.
                if (item.Imponibile != null && item.Imponibile != 0)
                {
                    // Native printers always print the real gross amount, since the uncollected
                    // payment added later covers it. Non-native printers print zero for deferred
                    // or unpaid bills.
                    if (registratore.RTswNativo == true)
                    {
                        riga.PrezzoUnitario = item.Imponibile + Libreria.FunzioniNumeriche.ToDecimal(item.Imposta);
                        riga.Totale = riga.PrezzoUnitario;
                    }
                    else
                    {
                        if ((record.swDifferito == true) || (record.CorrispettivoNonPagato != null && record.CorrispettivoNonPagato != 0))
                        {
                            riga.PrezzoUnitario = 0;
                            riga.Totale = 0;
                        }
                        else
                        {
                            riga.PrezzoUnitario = item.Imponibile + Libreria.FunzioniNumeriche.ToDecimal(item.Imposta);
                            riga.Totale = riga.PrezzoUnitario;
                        }
                    }
                    // A negative gross becomes a positive amount on an "R" row. For example,
                    // taxable -50 and tax -11 give -61, which is printed as 61 with type "R".
                    if (riga.PrezzoUnitario < 0)
                    {
                        riga.TipoRigo = "R";
                        riga.PrezzoUnitario = Math.Abs(riga.PrezzoUnitario);
                        riga.Totale = Math.Abs(riga.Totale);
                    }

                    riga.TipoServizio = "S";
                    // Runs after the negative check, so a VAT code of "22" always ends up as type
                    // "B", even for the negative row in the example above.
                    if (item.CodiceIva == "22")
                        riga.TipoRigo = "B";

                    cassa.ListaArticoli.Add(riga);
                }

            }


            // A deferred bill lists none of bridator payments.
            if (!(record.swDifferito == true))
            {
                foreach (var item in record.ListaIncassi)
                {
                    LibreriaModelStampe.Model.RegistratoreCassaIncasso incassi = new LibreriaModelStampe.Model.RegistratoreCassaIncasso();
                    incassi.ImportoIncasso = item.Valore;
                    // A payment type with no printer payment code, or code 0, is sent as payment
                    // type 1.
                    if (item.TipoIncasso.PagamentoRegistratoreCassa != null && item.TipoIncasso.PagamentoRegistratoreCassa != 0)
                        incassi.TipoIncasso = (int)item.TipoIncasso.PagamentoRegistratoreCassa;
                    else
                        incassi.TipoIncasso = 1;

                    incassi.DescrizioneIncasso = item.TipoIncasso.Descrizione;

                    cassa.ListaIncassi.Add(incassi);
                }
            }

            if (cassa.swNRS)
            {
                // Any payments collected above are discarded. The single type-5 entry carries the
                // record's original total, while cassa.TotaleDocumento was already set to zero.
                cassa.ListaIncassi = new System.Collections.ObjectModel.ObservableCollection<LibreriaModelStampe.Model.RegistratoreCassaIncasso>();
                cassa.ListaIncassi.Add(new LibreriaModelStampe.Model.RegistratoreCassaIncasso { TipoIncasso = 5, ImportoIncasso = (decimal)record.TotaleDocumento, DescrizioneIncasso = "Non riscosso servizi" });
            }

            if (record.CorrispettivoNonPagato != null && record.CorrispettivoNonPagato != 0)
            {
                LibreriaModelStampe.Model.RegistratoreCassaDettaglio riga = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                riga.TipoRigo = "C";
                // The amount is written with two decimals and no grouping, using the current
                // culture's decimal separator; for example, 1234.5 gives "1234.50".
                riga.DescrizioneRigo = "Corrispettivo non pagato: " + ((decimal)record.CorrispettivoNonPagato).ToString("######0.00").Trim();
                cassa.ListaArticoli.Add(riga);
            }

            // The four free-text notes are printed only on deferred bills, in order, with each
            // null note skipped. An empty string still adds an empty row.
            if (record.swDifferito == true)
            {
                if (record.Note1 != null)
                {
                    LibreriaModelStampe.Model.RegistratoreCassaDettaglio riga = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                    riga.TipoRigo = "C";
                    riga.DescrizioneRigo = record.Note1;
                    cassa.ListaArticoli.Add(riga);
                }
                if (record.Note2 != null)
                {
                    LibreriaModelStampe.Model.RegistratoreCassaDettaglio riga = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                    riga.TipoRigo = "C";
                    riga.DescrizioneRigo = record.Note2;
                    cassa.ListaArticoli.Add(riga);
                }
                if (record.Note3 != null)
                {
                    LibreriaModelStampe.Model.RegistratoreCassaDettaglio riga = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                    riga.TipoRigo = "C";
                    riga.DescrizioneRigo = record.Note3;
                    cassa.ListaArticoli.Add(riga);
                }
                if (record.Note4 != null)
                {
                    LibreriaModelStampe.Model.RegistratoreCassaDettaglio riga = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                    riga.TipoRigo = "C";
                    riga.DescrizioneRigo = record.Note4;
                    cassa.ListaArticoli.Add(riga);
                }
            }

            return cassa;
        }
    }
}
