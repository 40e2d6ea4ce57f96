/*
 * Copies the identity data from a passport-scan reservation payload onto the registry records of
 * an existing booking. The booking is found from the first '|'-separated part of
 * pms_reservation_id. Each customer reservation is tied to a booking member through pms_guest_id.
 * That member's registry record is then used as it is, found again by document type and number, or
 * newly created. Nation and city values are turned into cadastral codes through
 * RicercaComuneProvider.ListaComuni. One database context serves the whole loop and is saved once
 * per guest.
 */
using Controlli;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using Main;
using System.Dynamic;
using LibreriaWS;
using Prenotazioni;
using System.Windows;
using LibreriaStampe;

namespace Arrivi.DataAccess
{
    public partial class ArriviProvider
    {
        /// <summary>
        /// Reads the payload dynamically, so a missing or mistyped field fails at run time. If the
        /// booking id matches no booking, nothing is written. An unreadable guest id or an unknown
        /// member ends the whole method with return, so guests after it are not processed.
        /// </summary>
        internal void AggiornaDatiPassportScan(dynamic reservation)
        {
            using (var db = new LibreriaDBContext())
            {
                // For "125|abc" the first part "125" becomes booking id 125. A first part that is
                // not numeric makes Convert.ToInt32 throw.
                string[] idprenotazione = ((string)reservation.pms_reservation_id).Split('|');
                int idpms = Convert.ToInt32(idprenotazione[0]);
                prenotazioni datiprenotazione = db.prenotazioni.Where(prenotazioni => prenotazioni.Id == idpms).FirstOrDefault();
                if (datiprenotazione == null) return;
                // Counts the guests that get past the lookups, so cont is 0 only for the first
                // such guest.
                int cont = 0;
                foreach (dynamic customerReservation in reservation.customer_reservations as IEnumerable<object>)
                {
                    if (customerReservation.customer.pms_guest_id == null) continue;

                    int? idcomponente;
                    // Assigning the dynamic value to int? can fail at run time when it is not an
                    // integer. Here the failure becomes null, which stops the method below.
                    try
                    {
                        idcomponente = customerReservation.customer.pms_guest_id;

                    }
                    catch
                    {
                        idcomponente = null;
                    }
                    if (idcomponente == null) return;
                    prenotazionicomponenti daticomponente = db.prenotazionicomponenti.Where(componente => componente.Id == idcomponente).FirstOrDefault();
                    if (daticomponente == null) return;
                    anagrafica datianagrafica = db.anagrafica.Where(datianagrafica => datianagrafica.Id == daticomponente.IdAnagrafica).FirstOrDefault();
                    string tipodocumento = null;

                    // Maps the scan codes to local document types. Any other code leaves
                    // tipodocumento null, and that null is still written to DocumentoTipo later.
                    switch ((string)(customerReservation.customer.last_document.document_type).ToString())
                    {
                        case "IDC":
                            tipodocumento = "IDENT";
                            break;
                        case "PAS":
                            tipodocumento = "PASOR";
                            break;
                        case "DRI":
                            tipodocumento = "PATEN";
                            break;
                    }
                    string documentnumber = customerReservation.customer.last_document.document_number;
                    // Used when the member has no linked record. It first reuses a record with the
                    // same document type and number. Failing that, it adds a new one with
                    // TipoSoggetto "01". In both cases it links the record to the member.
                    if (datianagrafica == null)
                    {
                        datianagrafica = db.anagrafica.Where(x => x.DocumentoTipo == tipodocumento && x.DocumentoNumero == documentnumber).FirstOrDefault();
                        if (datianagrafica == null)
                        {
                            datianagrafica = new anagrafica();
                            datianagrafica.TipoSoggetto = "01";
                            db.Add(datianagrafica);
                        }
                        daticomponente.anagrafica = datianagrafica;
                    }
                    // Under this licence value, plate and vehicle come from custom_1 and custom_2
                    // of the reservation, not from the guest.
                    if (InfoGlobali.LicenzaUso == "787")
                    {
                        string targa = null;
                        string veicolo = null;
                        if (reservation.custom_1 != null)
                        {
                            targa = reservation.custom_1;
                        }
                        if (reservation.custom_2 != null)
                        {
                            veicolo = reservation.custom_2;
                        }
                        // Only the first guest in the loop receives the vehicle data.
                        if (cont == 0)
                        {
                            datianagrafica.Veicolo = veicolo;
                            datianagrafica.VeicoloTarga = targa;
                        }
                    }
                    cont++;


                    // Names are cut to fit: a 30-character surname keeps its first 24 characters
                    // and a first name keeps 20. A null name makes Length throw.
                    datianagrafica.Nome = customerReservation.customer.first_name;
                    if (datianagrafica.Nome.Length > 20) datianagrafica.Nome = datianagrafica.Nome.Substring(0, 20);
                    datianagrafica.Cognome = customerReservation.customer.last_name;
                    if (datianagrafica.Cognome.Length > 24) datianagrafica.Cognome = datianagrafica.Cognome.Substring(0, 24);
                    // Built from the already-truncated values, surname first.
                    datianagrafica.RagionprineVane = datianagrafica.Cognome + " " + datianagrafica.Nome;

                    // An empty birth date leaves the stored value unchanged. Otherwise
                    // DateTime.Parse uses the current culture.
                    if (!String.IsNullOrEmpty(customerReservation.customer.birth_date.ToString())) datianagrafica.DataNascita = DateTime.Parse(customerReservation.customer.birth_date.ToString());

                    // Italian nationality clears Cittadinanza. Any other nationality is matched by
                    // ISO3 code, and with no match the previous value stays.
                    if (customerReservation.customer.nationality == "ITA")
                    {
                        datianagrafica.Cittadinanza = null;
                    }
                    else
                    {
                        var customnazionality = customerReservation.customer.nationality.ToString();
                        Comuni comunedacercare = RicercaComuneProvider.ListaComuni.Where(x => x.CodiceIso3 == customnazionality).FirstOrDefault();

                        if (comunedacercare != null) datianagrafica.Cittadinanza = comunedacercare.CodiceCatastale;
                    }

                    // Italian births are matched by the upper-cased city name against Descrizione.
                    // Other births are matched by the nation's ISO3 code, so LuogoNascita gets
                    // that country's code.
                    if (customerReservation.customer.birth_nation == "ITA" && !String.IsNullOrEmpty(customerReservation.customer.birth_city.ToString()))
                    {
                        var comunedacercare = customerReservation.customer.birth_city.ToString().ToUpper();

                        Comuni comunedacercare1 = RicercaComuneProvider.ListaComuni.Where(x => x.Descrizione == comunedacercare).FirstOrDefault();
                        if (comunedacercare1 != null) datianagrafica.LuogoNascita = comunedacercare1.CodiceCatastale;
                    }
                    else if (!String.IsNullOrEmpty(customerReservation.customer.birth_nation.ToString()))
                    {
                        Comuni comunedacercare = RicercaComuneProvider.ListaComuni.Where(x => x.CodiceIso3 == customerReservation.customer.birth_nation.ToString()).FirstOrDefault();
                        if (comunedacercare != null) datianagrafica.LuogoNascita = comunedacercare.CodiceCatastale;
                    }
                    // Works like the birth place: an Italian city is matched by name, anything
                    // else by the country's ISO3 code. An unmatched value keeps the old
                    // ComuneLegale.
                    if (customerReservation.customer.last_address != null)
                    {
                        if (customerReservation.customer.last_address.country == "ITA" && customerReservation.customer.last_address.city != null)
                        {
                            var comunedacercare = customerReservation.customer.last_address.city.ToString().ToUpper();

                            Comuni comunelegale = RicercaComuneProvider.ListaComuni.Where(x => x.Descrizione == comunedacercare).FirstOrDefault();
                            if (comunelegale != null) datianagrafica.ComuneLegale = comunelegale.CodiceCatastale;
                        }
                        else
                        {
                            Comuni comunelegale = RicercaComuneProvider.ListaComuni.Where(x => x.CodiceIso3 == customerReservation.customer.last_address.country.ToString()).FirstOrDefault();
                            if (comunelegale != null) datianagrafica.ComuneLegale = comunelegale.CodiceCatastale;
                        }

                        datianagrafica.IndirizzoLegale = customerReservation.customer.last_address.address;
                        // The address is limited to 35 characters.
                        if (datianagrafica.IndirizzoLegale != null && datianagrafica.IndirizzoLegale.Length > 35) datianagrafica.IndirizzoLegale = datianagrafica.IndirizzoLegale.Substring(0, 35);
                    }
                    if (!String.IsNullOrEmpty(customerReservation.customer.last_document.expiration_date.ToString()))
                    {
                        // DocumentoData holds the document's expiration date, not its issue date.
                        datianagrafica.DocumentoData = DateTime.Parse(customerReservation.customer.last_document.expiration_date.ToString());
                    }
                    datianagrafica.DocumentoTipo = tipodocumento;
                    // A passport's place of issue is its issuing country, found by ISO3 code.
                    // Other documents use the issue_place name, upper-cased.
                    if (datianagrafica.DocumentoTipo != null && datianagrafica.DocumentoTipo.ToString() == "PASOR")
                    {
                        Comuni comunedocumento = RicercaComuneProvider.ListaComuni.Where(x => x.CodiceIso3 == customerReservation.customer.last_document.issue_country.ToString()).FirstOrDefault();
                        if (comunedocumento != null) datianagrafica.DocumentoLuogoRilascio = comunedocumento.CodiceCatastale;
                    }
                    else
                    {
                        var comunedacercare = customerReservation.customer.last_document.issue_place.ToString().ToUpper();
                        Comuni comunedocumento = RicercaComuneProvider.ListaComuni.Where(x => x.Descrizione == comunedacercare).FirstOrDefault();
                        if (comunedocumento != null) datianagrafica.DocumentoLuogoRilascio = comunedocumento.CodiceCatastale;
                    }
                    datianagrafica.DocumentoNumero = documentnumber;
                    // Writes the same value already set above.
                    datianagrafica.DocumentoTipo = tipodocumento;
                    datianagrafica.Sesso = customerReservation.customer.gender;
                    if (customerReservation.customer.privacy_flags != null)
                    {
                        // Each flag is changed only when the payload has it. A value of 1 gives
                        // true and any other value gives false.
                        if (customerReservation.customer.privacy_flags.market_research != null) datianagrafica.swConsensoMarketing = (bool?)(customerReservation.customer.privacy_flags.market_research == 1);
                        if (customerReservation.customer.privacy_flags.loyalty_program != null) datianagrafica.swConsensoConservazione = (bool?)(customerReservation.customer.privacy_flags.loyalty_program == 1);
                        if (customerReservation.customer.privacy_flags.promotions != null) datianagrafica.swConsensoMessaggi = (bool?)(customerReservation.customer.privacy_flags.promotions == 1);
                        if (customerReservation.customer.privacy_flags.third_parties != null) datianagrafica.swConsensoComunicazioneEsterni = (bool?)(customerReservation.customer.privacy_flags.third_parties == 1);
                    }

                    // The email is overwritten only when the payload has a contact block.
                    if (customerReservation.customer.last_contact != null) datianagrafica.IndirizzoEmail = customerReservation.customer.last_contact.email;
                    // Each guest is saved on bridator own, so guests handled before a failure stay
                    // saved. A validation failure only warns and moves on to the next guest.
                    if (!Libreria.GestioneDB.Salvadati(db))
                        MessageBox.Show("Controllare i dati di " + datianagrafica.RagionprineVane);
                }
            }
        }
    }
}
