/*
 * Prints a text-only slip on a cash register for a hotel bill held in a dynamic record, headed
 * "SCONTRINO DI CORTESIA". It resolves the register role from the record's facility and section,
 * asks ControlloScontrino whether printing may go ahead, and stops with an error box if it may
 * not. It then fills a RegistratoreCassa from that role and the record, adding one "C" text row
 * per header, stay detail, bill line, tax label, down payment and note. It adds no payment
 * entries, and StampaScontrino sends the result to the device.
 */
using Libreria;
using Libreria.Model;
using LibreriaModelStampe.Model;
using System;
using System.Collections.ObjectModel;
using System.Windows;

namespace LibreriaStampe.Hotel.ContoHotel
{
    public static partial class Metodi
    {
        public static void StampaCopiaCortesia(dynamic record)
        {
            // The role chosen here supplies every device setting copied below, and is passed on to
            // both ControlloScontrino and StampaScontrino.
            stampantiruoli ruolo = Stampante.ImpostaRegistratore(new LibreriaModelStampe.Model.RegistratoreCassa(), record.IdStrutturaRicettiva, record.Sezionale);
            RispostaRT rispostaRT;
            // A non-empty Risposta means the check failed: the message is shown and the method
            // returns before any slip is built or sent.
            rispostaRT = ControlloScontrino(record, ruolo);
            if (!string.IsNullOrEmpty(rispostaRT.Risposta)) { MessageBox.Show(rispostaRT.Risposta, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error); return; }

            LibreriaModelStampe.Model.RegistratoreCassa registratoreCassa = new LibreriaModelStampe.Model.RegistratoreCassa();
            LibreriaModelStampe.Model.RegistratoreCassaDettaglio registratoreCassaDettaglio = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
            // The RegistratoreCassa built here is a separate object from the one passed to
            // ImpostaRegistratore above; only this one reaches the printer.
            registratoreCassa.TipoMovimento = "CC";
            registratoreCassa.Matricola = ruolo.RTMatricola;
            registratoreCassa.swNRS = false;
            registratoreCassa.swCopiaCortesia = false;
            // Enum.Parse throws when RTTipo is not a TipoRegistratoreCassa name or number, so a
            // misconfigured role aborts the print with an exception.
            registratoreCassa.TipoRegistratore = (TipoRegistratoreCassa)Enum.Parse(typeof(TipoRegistratoreCassa), ruolo.RTTipo);
            registratoreCassa.IndirizzoIP = ruolo.RTIndirizzoIP;
            // An empty port leaves PortaIndirizzoIP at bridator default; a non-numeric port throws
            // here.
            if (!string.IsNullOrEmpty(ruolo.RTPorta)) registratoreCassa.PortaIndirizzoIP = Convert.ToInt32(ruolo.RTPorta);
            registratoreCassa.NumeroCopie = ruolo.RTNumeroCopie;
            registratoreCassa.swStampaQuantita = ruolo.RTStampaQuantita;
            registratoreCassa.ModelloRT = ruolo.RTModello;
            registratoreCassa.swRidotto = ruolo.RTswRidotto;
            registratoreCassa.RTswPausaCopiaInterna = ruolo.RTswPausaCopiaInterna;
            registratoreCassa.swArrotondamento = ruolo.RTArrotondamento;
            // TotaleDocumento is copied even though no priced row is added; every row below
            // carries text only.
            registratoreCassa.TotaleDocumento = record.TotaleDocumento;
            registratoreCassa.DataDocumento = record.DataDocumento;
            registratoreCassa.Sezionale = record.Sezionale;
            // The record is dynamic, so reading a member it does not have throws a binder
            // exception; the empty catch leaves CodiceLotteria at its default instead of failing
            // the print.
            try { registratoreCassa.CodiceLotteria = record.CodiceLotteria; } catch (Exception) { }

            // Both lists start empty. ListaIncassi gets no entries in this method.
            registratoreCassa.ListaArticoli = new ObservableCollection<LibreriaModelStampe.Model.RegistratoreCassaDettaglio>();
            registratoreCassa.ListaIncassi = new ObservableCollection<LibreriaModelStampe.Model.RegistratoreCassaIncasso>();

            // The facility header row is added only when the licence value equals "17". Facility
            // id 1 selects the first name, and any other id selects the second.
            if (InfoGlobali.LicenzaUso == "17")
            {
                registratoreCassaDettaglio = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                registratoreCassaDettaglio.TipoRigo = "C";
                if (record.IdStrutturaRicettiva == 1) registratoreCassaDettaglio.DescrizioneRigo = "ALBERGO MIRAMARE"; else registratoreCassaDettaglio.DescrizioneRigo = "RESIDENZA LE PALME";
                registratoreCassa.ListaArticoli.Add(registratoreCassaDettaglio);
            }

            // Blank rows surround the title line to space it on the slip.
            registratoreCassaDettaglio = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
            registratoreCassaDettaglio.TipoRigo = "C";
            registratoreCassaDettaglio.DescrizioneRigo = "";
            registratoreCassa.ListaArticoli.Add(registratoreCassaDettaglio);
            registratoreCassaDettaglio = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
            registratoreCassaDettaglio.TipoRigo = "C";
            registratoreCassaDettaglio.DescrizioneRigo = "SCONTRINO DI CORTESIA";
            registratoreCassa.ListaArticoli.Add(registratoreCassaDettaglio);
            registratoreCassaDettaglio = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
            registratoreCassaDettaglio.TipoRigo = "C";
            registratoreCassaDettaglio.DescrizioneRigo = "";
            registratoreCassa.ListaArticoli.Add(registratoreCassaDettaglio);

            registratoreCassaDettaglio = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
            registratoreCassaDettaglio.TipoRigo = "C";
            // Both counters are zero-padded to four digits. For example, closure 12 and receipt 7
            // give "Rif.DOC 0012-0007   del " followed by the short date.
            registratoreCassaDettaglio.DescrizioneRigo = "Rif.DOC " + record.NumeroChiusuraRegCassa.ToString("0000") + "-" + record.NumeroScontrino.ToString("0000") + "   del " + record.DataDocumento.ToShortDateString();
            registratoreCassa.ListaArticoli.Add(registratoreCassaDettaglio);

            // aggiunge riga vuota
            registratoreCassaDettaglio = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
            registratoreCassaDettaglio.TipoRigo = "C";
            registratoreCassaDettaglio.DescrizioneRigo = "";
            registratoreCassa.ListaArticoli.Add(registratoreCassaDettaglio);

            // Intestazione Cliente
            if (record.Intestatario != null)
            {
                registratoreCassaDettaglio = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                registratoreCassaDettaglio.TipoRigo = "C";
                registratoreCassaDettaglio.DescrizioneRigo = record.Intestatario.RagionprineVane;
                registratoreCassa.ListaArticoli.Add(registratoreCassaDettaglio);
            }

            // aggiunge Camera
            if (!string.IsNullOrEmpty(record.Camera))
            {
                registratoreCassaDettaglio = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                registratoreCassaDettaglio.TipoRigo = "C";
                registratoreCassaDettaglio.DescrizioneRigo = "Camera " + record.Camera;
                registratoreCassa.ListaArticoli.Add(registratoreCassaDettaglio);
            }

            // aggiunge Date Arrivo-Partenza
            if (record.DataArrivo != null && record.DataArrivo != DateTime.MinValue && record.DataPartenza != null && record.DataPartenza != DateTime.MinValue)
            {
                registratoreCassaDettaglio = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                registratoreCassaDettaglio.TipoRigo = "C";
                registratoreCassaDettaglio.DescrizioneRigo = "Arrivo " + ((DateTime)record.DataArrivo).ToShortDateString() + " - Partenza " + ((DateTime)record.DataPartenza).ToShortDateString();
                registratoreCassa.ListaArticoli.Add(registratoreCassaDettaglio);
            }

            // Rows of Tipo "A" are skipped. Any other row is printed if it has a description or a
            // non-zero Valore or ImportoOmaggio, but only its text is printed, never the amounts.
            foreach (dynamic dett in record.ListaDettaglio)
            {
                if (dett.Tipo != "A")
                {
                    if (string.IsNullOrEmpty(dett.Descrizione) == false || (dett.Valore != null && dett.Valore != 0) || (dett.ImportoOmaggio != null && dett.ImportoOmaggio != 0))
                    {
                        registratoreCassaDettaglio = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                        registratoreCassaDettaglio.TipoRigo = "C";
                        // DescrizioneVisuale takes precedence, trimmed. With neither text set, the
                        // row is added with the empty or null Descrizione, so a row kept only for
                        // its amount prints as a blank line.
                        if (string.IsNullOrEmpty(dett.DescrizioneVisuale) == false)
                            registratoreCassaDettaglio.DescrizioneRigo = dett.DescrizioneVisuale.Trim();
                        else if (string.IsNullOrEmpty(dett.Descrizione))
                            registratoreCassaDettaglio.DescrizioneRigo = dett.Descrizione;
                        else
                            registratoreCassaDettaglio.DescrizioneRigo = dett.Descrizione.Trim();
                        registratoreCassa.ListaArticoli.Add(registratoreCassaDettaglio);
                    }
                }
            }

            // Only the tax label is printed when the tax is non-zero; bridator amount does not appear
            // on the slip.
            if (record.TassaSoggiorno != null && record.TassaSoggiorno != 0)
            {
                registratoreCassaDettaglio = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                registratoreCassaDettaglio.TipoRigo = "C";
                registratoreCassaDettaglio.DescrizioneRigo = "TASSA DI SOGGIORNO";
                registratoreCassa.ListaArticoli.Add(registratoreCassaDettaglio);
            }

            // A null or false swDifferito both enter this branch; only an explicit true skips the
            // down-payment rows.
            if (!(record.swDifferito == true))
            {
                foreach (dynamic dett in record.ListaAcconti)
                {
                    // Only down payments whose document type is "RF" or "FT" are listed; other
                    // types are ignored.
                    if (dett.CassaAcconto.TipoDocumento == "RF" || dett.CassaAcconto.TipoDocumento == "FT")
                    {
                        string descrizione = "ACCONTO ";
                        // A non-null NumeroScontrino makes the row show NumeroFiscale. Otherwise
                        // the type and number are joined with no space, for example type "FT" and
                        // number 15 give "ACCONTO FT15 DEL " and the date.
                        if (dett.CassaAcconto.NumeroScontrino != null) descrizione += "SCONTRINO " + dett.CassaAcconto.NumeroFiscale;
                        else descrizione += dett.CassaAcconto.TipoDocumento + dett.CassaAcconto.NumeroDocumento.ToString();
                        descrizione += " DEL " + dett.CassaAcconto.DataDocumento.ToShortDateString();
                        registratoreCassaDettaglio = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                        registratoreCassaDettaglio.TipoRigo = "C";
                        registratoreCassaDettaglio.DescrizioneRigo = descrizione;
                        registratoreCassa.ListaArticoli.Add(registratoreCassaDettaglio);
                    }
                }
            }

            // Note 1
            if (record.Note1 != null && record.Note1 != "")
            {
                // The four note fields are printed in order, each only when non-null and
                // non-empty, one row each.
                registratoreCassaDettaglio = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                registratoreCassaDettaglio.TipoRigo = "C";
                registratoreCassaDettaglio.DescrizioneRigo = record.Note1;
                registratoreCassa.ListaArticoli.Add(registratoreCassaDettaglio);
            }

            // Note 2
            if (record.Note2 != null && record.Note2 != "")
            {
                registratoreCassaDettaglio = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                registratoreCassaDettaglio.TipoRigo = "C";
                registratoreCassaDettaglio.DescrizioneRigo = record.Note2;
                registratoreCassa.ListaArticoli.Add(registratoreCassaDettaglio);
            }

            // Note 3
            if (record.Note3 != null && record.Note3 != "")
            {
                registratoreCassaDettaglio = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                registratoreCassaDettaglio.TipoRigo = "C";
                registratoreCassaDettaglio.DescrizioneRigo = record.Note3;
                registratoreCassa.ListaArticoli.Add(registratoreCassaDettaglio);
            }

            // Note 4
            if (record.Note4 != null && record.Note4 != "")
            {
                registratoreCassaDettaglio = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
                registratoreCassaDettaglio.TipoRigo = "C";
                registratoreCassaDettaglio.DescrizioneRigo = record.Note4;
                registratoreCassa.ListaArticoli.Add(registratoreCassaDettaglio);
            }

            // aggiunge riga vuota
            registratoreCassaDettaglio = new LibreriaModelStampe.Model.RegistratoreCassaDettaglio();
            // A trailing blank row closes the text block before it is sent.
            registratoreCassaDettaglio.TipoRigo = "C";
            registratoreCassaDettaglio.DescrizioneRigo = "";
            registratoreCassa.ListaArticoli.Add(registratoreCassaDettaglio);

            // The response from the earlier check is handed to StampaScontrino and replaced by
            // what it returns; a non-empty Risposta then signals a print error and is shown as an
            // error box.
            rispostaRT = StampaScontrino(registratoreCassa, ruolo, rispostaRT);
            if (!string.IsNullOrEmpty(rispostaRT.Risposta)) MessageBox.Show(rispostaRT.Risposta, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            return;
        }
    }
}
