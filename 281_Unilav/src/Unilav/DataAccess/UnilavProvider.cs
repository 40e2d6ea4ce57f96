/*
 * Reads labour-relationship, worker and company records through LibreriaDBContext and maps them
 * onto Unilav and Unimare model objects. Most methods take the id of a rapportilavorovarianti row,
 * join it to its parent rapportilavoro and copy fields from the linked anagrafica. The Unimare
 * methods repeat the Unilav mapping against the Unimare types, with small differences in how
 * citizenship and document numbers are handled. Each method opens and disposes its own context, so
 * calls share no state and can run in any order. Private helpers convert codes and compute a
 * yearly gross pay from the livelliretribuzionianpal table, and one internal method writes back a
 * contract end date.
 */
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using System;
using System.Data;
using System.Linq;
using System.Windows;
using Si = Unilav.Model.Si;

namespace Unilav.DataAccess
{
    public partial class UnilavProvider
    {
        /// <summary>
        /// Finds the variant with id IdAttivita, takes its parent relationship's worker anagrafica
        /// and the two extra-EU flags, and fills a DatiLavoratore with birth data, names, tax code,
        /// citizenship, sex, residence permit data, legal address and education level. swassunzione
        /// is not read in this body.
        /// </summary>
        public Model.DatiLavoratore GetLavoratore(int IdAttivita, bool swassunzione)
        {
            var x = new Model.DatiLavoratore();
            using (var DNROC = new LibreriaDBContext())
            {
                var anagrafe = (from rapportilavoro in DNROC.rapportilavoro
                                join rapportilavorovarianti in DNROC.rapportilavorovarianti on rapportilavoro.Id equals rapportilavorovarianti.IdRapportoLavoro
                                where rapportilavorovarianti.Id == IdAttivita
                                select new
                                {
                                    rapportilavoro.swAlloggioEC,
                                    rapportilavoro.swReimpatrioEC,
                                    rapportilavoro.anagrafica
                                }).FirstOrDefault();

                // No variant with this id (or no parent relationship) means null is returned
                // rather than an empty DatiLavoratore, so callers must check for null.
                if (anagrafe == null) return null;
                x.AnagraficaCompleta = new Model.AnagraficaCompleta();
                x.AnagraficaCompleta.nascita = new Model.AnagraficaCompletaNascita();
                x.AnagraficaCompleta.nascita.comune = anagrafe.anagrafica.LuogoNascita;
                if (anagrafe.anagrafica.DataNascita.HasValue)
                    x.AnagraficaCompleta.nascita.data = anagrafe.anagrafica.DataNascita.Value;
                x.AnagraficaCompleta.cognome = anagrafe.anagrafica.Cognome;
                x.AnagraficaCompleta.nome = anagrafe.anagrafica.Nome;
                x.AnagraficaCompleta.codicefiscale = anagrafe.anagrafica.CodiceFiscale;
                // Citizenship is a three-character code: a null value gives "000", "Z999" gives
                // "999", and any other value is looked up by CodiceCatastale in the municipality
                // list. An unmatched value also falls back to "000".
                if (anagrafe.anagrafica.Cittadinanza == null)
                    x.AnagraficaCompleta.cittadinanza = "000";
                else
                {
                    if (anagrafe.anagrafica.Cittadinanza == "Z999")
                        x.AnagraficaCompleta.cittadinanza = "999";
                    else
                    {
                        // A match's numeric CodiceIstat is formatted with "000", so for example 5
                        // becomes "005" and 123 stays "123".
                        var cittadinanza = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagrafe.anagrafica.Cittadinanza);
                        if (cittadinanza == null)
                            x.AnagraficaCompleta.cittadinanza = "000";
                        else
                            x.AnagraficaCompleta.cittadinanza = cittadinanza.CodiceIstat.ToString("000");
                    }
                }

                // Only the exact string "M" maps to enum value 0; anything else, including null or
                // lowercase "m", maps to 1.
                x.AnagraficaCompleta.sesso = (Model.Sesso)(anagrafe.anagrafica.Sesso == "M" ? 0 : 1);
                // The extra-EU block is built only when a permit expiry date exists. Otherwise
                // extraCE keeps whatever the new DatiLavoratore holds by default.
                if (anagrafe.anagrafica.ScadenzaPermessoEC.HasValue)
                {
                    x.extraCE = new Model.DatiExtraCE();
                    x.extraCE.dataScadenzaPS = anagrafe.anagrafica.ScadenzaPermessoEC.Value;
                    x.extraCE.motivoPermesso = anagrafe.anagrafica.TipoPermessoEC;
                    x.extraCE.tipoDocumento = anagrafe.anagrafica.TipoDocumentoEC;
                    // An empty document number is stored as null instead of an empty string.
                    if (!string.IsNullOrEmpty(anagrafe.anagrafica.NumeroDocumentoEC))
                        x.extraCE.numeroDocumento = anagrafe.anagrafica.NumeroDocumentoEC;
                    else
                        x.extraCE.numeroDocumento = null;
                    x.extraCE.questura = anagrafe.anagrafica.QuesturaDocumentoEC;
                    // ModelloQ is created when either flag is true, before the two assignments
                    // below. Both of those assignments run only under a flag that makes this
                    // condition true, so they never reach a null ModelloQ. With both flags null or
                    // false, ModelloQ is not created.
                    if ((anagrafe.swAlloggioEC ?? false) || (anagrafe.swReimpatrioEC ?? false))
                        x.extraCE.ModelloQ = new Model.ModelloQ();

                    if (anagrafe.swReimpatrioEC ?? false)
                        x.extraCE.ModelloQ.ImpegnoDatorePagamentoRimpatrio = Si.SI;

                    if (anagrafe.swAlloggioEC ?? false)
                        x.extraCE.ModelloQ.SussistenzaSistemazioneAlloggiativa = Si.SI;

                }
                // The address line joins the description of the address type, the street and the
                // house number directly, with no separator added here, so any spacing must already
                // be in the stored values. Without an address type the line starts from an empty
                // string.
                x.IndirizzoLavoratore = new Model.IndirizzoItaliano();
                if (anagrafe.anagrafica.CapLegale != null)
                    x.IndirizzoLavoratore.cap = anagrafe.anagrafica.CapLegale;
                x.IndirizzoLavoratore.Comune = anagrafe.anagrafica.ComuneLegale;
                x.IndirizzoLavoratore.Indirizzo = anagrafe.anagrafica.TipologiaIndirizzoLegale.HasValue ? GestoreTabelle.GetDescrizione(anagrafe.anagrafica.TipologiaIndirizzoLegale.Value) : string.Empty;
                x.IndirizzoLavoratore.Indirizzo += anagrafe.anagrafica.IndirizzoLegale;
                x.IndirizzoLavoratore.Indirizzo += anagrafe.anagrafica.NumeroCivicoLegale;
                x.LivelloIstruzione = anagrafe.anagrafica.TitoloStudio;
                return x;
            }
        }

        /// <summary>
        /// Same lookup and mapping as GetLavoratore but into the Unimare types. It has no special
        /// case for "Z999", so that value goes through the municipality lookup like any other. It
        /// copies the document number as stored, even when empty, and sets extraCE to null
        /// explicitly when there is no permit expiry.
        /// </summary>
        public Unimare.DatiLavoratore GetLavoratoreUnimare(int IdAttivita, bool swassunzione)
        {
            var x = new Unimare.DatiLavoratore();
            using (var DNROC = new LibreriaDBContext())
            {
                var anagrafe = (from rapportilavoro in DNROC.rapportilavoro
                                join rapportilavorovarianti in DNROC.rapportilavorovarianti on rapportilavoro.Id equals rapportilavorovarianti.IdRapportoLavoro
                                where rapportilavorovarianti.Id == IdAttivita
                                select new
                                {
                                    rapportilavoro.swAlloggioEC,
                                    rapportilavoro.swReimpatrioEC,
                                    rapportilavoro.anagrafica
                                }).FirstOrDefault();

                if (anagrafe == null) return null;
                x.AnagraficaCompleta = new Unimare.AnagraficaCompleta();
                x.AnagraficaCompleta.nascita = new Unimare.AnagraficaCompletaNascita();
                x.AnagraficaCompleta.nascita.comune = anagrafe.anagrafica.LuogoNascita;
                if (anagrafe.anagrafica.DataNascita.HasValue)
                    x.AnagraficaCompleta.nascita.data = anagrafe.anagrafica.DataNascita.Value;
                x.AnagraficaCompleta.cognome = anagrafe.anagrafica.Cognome;
                x.AnagraficaCompleta.nome = anagrafe.anagrafica.Nome;
                x.AnagraficaCompleta.codicefiscale = anagrafe.anagrafica.CodiceFiscale;
                if (anagrafe.anagrafica.Cittadinanza == null)
                    x.AnagraficaCompleta.cittadinanza = "000";
                else
                {
                    var cittadinanza = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == anagrafe.anagrafica.Cittadinanza);
                    if (cittadinanza == null)
                        x.AnagraficaCompleta.cittadinanza = "000";
                    else
                        x.AnagraficaCompleta.cittadinanza = cittadinanza.CodiceIstat.ToString("000");
                }
                x.AnagraficaCompleta.sesso = (Unimare.Sesso)(anagrafe.anagrafica.Sesso == "M" ? 0 : 1);
                // Set explicitly so the result has no extra-EU block unless the permit check below
                // creates one.
                x.extraCE = null;
                if (anagrafe.anagrafica.ScadenzaPermessoEC.HasValue)
                {
                    x.extraCE = new Unimare.DatiExtraCE();
                    x.extraCE.dataScadenzaPS = anagrafe.anagrafica.ScadenzaPermessoEC.Value;
                    x.extraCE.motivoPermesso = anagrafe.anagrafica.TipoPermessoEC;
                    x.extraCE.tipoDocumento = anagrafe.anagrafica.TipoDocumentoEC;
                    x.extraCE.numeroDocumento = anagrafe.anagrafica.NumeroDocumentoEC;
                    x.extraCE.questura = anagrafe.anagrafica.QuesturaDocumentoEC;
                    if ((anagrafe.swAlloggioEC ?? false) || (anagrafe.swReimpatrioEC ?? false))
                        x.extraCE.ModelloQ = new Unimare.ModelloQ();

                    if (anagrafe.swReimpatrioEC ?? false)
                        x.extraCE.ModelloQ.ImpegnoDatorePagamentoRimpatrio = Unimare.Si.SI;

                    if (anagrafe.swAlloggioEC ?? false)
                        x.extraCE.ModelloQ.SussistenzaSistemazioneAlloggiativa = Unimare.Si.SI;
                }
                x.IndirizzoLavoratore = new Unimare.IndirizzoItaliano();
                if (anagrafe.anagrafica.CapLegale != null)
                    x.IndirizzoLavoratore.cap = anagrafe.anagrafica.CapLegale;
                x.IndirizzoLavoratore.Comune = anagrafe.anagrafica.ComuneLegale;
                x.IndirizzoLavoratore.Indirizzo = anagrafe.anagrafica.TipologiaIndirizzoLegale.HasValue ? GestoreTabelle.GetDescrizione(anagrafe.anagrafica.TipologiaIndirizzoLegale.Value) : string.Empty;
                x.IndirizzoLavoratore.Indirizzo += anagrafe.anagrafica.IndirizzoLegale;
                x.IndirizzoLavoratore.Indirizzo += anagrafe.anagrafica.NumeroCivicoLegale;
                x.LivelloIstruzione = anagrafe.anagrafica.TitoloStudio;
                return x;
            }
        }

        /// <summary>
        /// Returns the id of a variant belonging to the relationship idrapporto. The query has no
        /// ordering, so when the relationship has several variants it does not fix which one is
        /// returned.
        /// </summary>
        public int GetIdAttivita(int idrapporto)
        {
            using (var DNROC = new LibreriaDBContext())
            {

                var attivita = (from rapportilavorovarianti in DNROC.rapportilavorovarianti
                                join rapportilavoro in DNROC.rapportilavoro on rapportilavorovarianti.IdRapportoLavoro equals rapportilavoro.Id
                                where rapportilavoro.Id == idrapporto
                                select rapportilavorovarianti).FirstOrDefault();
                return attivita.Id;
            }
        }


        /// <summary>
        /// RIUTILIZZATO ANCHE: per aziendasoggetta
        /// </summary>
        public Unilav.Model.RapportoLavoroDatoreLavoro GetDistaccatario(int idazienda)
        {
            // The result is filled from three records read in one query: the company's own
            // anagrafica, the anagrafica of one officer from aziendecarichprinevani, and the
            // anagrafica of one activity site.
            var x = new Unilav.Model.RapportoLavoroDatoreLavoro();
            using (var DNROC = new LibreriaDBContext())
            {
                // The site part uses two left joins (DefaultIfEmpty), so anagraficasede comes back
                // null when the company has no activity, the activity has no site, or the site has
                // no anagrafica. Each sub-query takes its first row without ordering.
                var azienda = (from aziende in DNROC.aziende
                               join anagrafica in DNROC.anagrafica on aziende.IdAnagrafica equals anagrafica.Id
                               where aziende.Id == idazienda
                               select new
                               {
                                   anagrafica,
                                   anagraficacarica =
                                   (from aziendecarichprinevani in aziende.aziendecarichprinevani
                                    join anagrafica in DNROC.anagrafica on aziendecarichprinevani.IdAnagrafica equals anagrafica.Id
                                    select anagrafica
                                                      ).FirstOrDefault(),
                                   anagraficasede =
                                   (from aziendeattivita in aziende.aziendeattivita
                                    join aziendesedi in DNROC.aziendesedi on aziendeattivita.IdSede equals aziendesedi.Id
                                    into azienda_sedi
                                    from aziendesedi in azienda_sedi.DefaultIfEmpty()
                                    join anagrafica in DNROC.anagrafica on aziendesedi.IdAnagrafica equals anagrafica.Id
                                    into Azienda_sedi_Anagrafica
                                    from anagrafica in Azienda_sedi_Anagrafica.DefaultIfEmpty()
                                    select anagrafica
                                                      ).FirstOrDefault()
                               }).FirstOrDefault();
                x.codiceFiscale = azienda.anagrafica.CodiceFiscale;
                x.denominazione = azienda.anagrafica.RagionprineVane;
                // For a natural person the employer's personal data come from the company's own
                // anagrafica. For any other kind of subject they come from the officer, and
                // DatoreAnagraficaCompleta stays unset when there is no officer.
                if (GestioneAnagrafica.Varie.PersonaFisica(azienda.anagrafica.TipoSoggetto))
                {
                    x.DatoreAnagraficaCompleta = new Unilav.Model.DatoreAnagraficaCompleta();
                    x.DatoreAnagraficaCompleta.cognome = azienda.anagrafica.Cognome;
                    x.DatoreAnagraficaCompleta.nome = azienda.anagrafica.Nome;
                    // Citizenship starts as "000". It changes only in the officer branch, and only
                    // when the officer has a permit expiry and their code is found in the
                    // municipality list.
                    x.DatoreAnagraficaCompleta.cittadinanza = "000";
                    x.DatoreAnagraficaCompleta.sesso = (Unilav.Model.Sesso)(azienda.anagrafica.Sesso == "M" ? 0 : 1);
                    x.DatoreAnagraficaCompleta.nascita = new Unilav.Model.DatoreAnagraficaCompletaNascita();
                    x.DatoreAnagraficaCompleta.nascita.comune = azienda.anagrafica.LuogoNascita;
                    if (azienda.anagrafica.DataNascita.HasValue)
                        x.DatoreAnagraficaCompleta.nascita.data = azienda.anagrafica.DataNascita.Value;
                }
                else
                {
                    if (azienda.anagraficacarica != null)
                    {
                        x.DatoreAnagraficaCompleta = new Unilav.Model.DatoreAnagraficaCompleta();
                        x.DatoreAnagraficaCompleta.cognome = azienda.anagraficacarica.Cognome;
                        x.DatoreAnagraficaCompleta.nome = azienda.anagraficacarica.Nome;
                        x.DatoreAnagraficaCompleta.cittadinanza = "000";
                        x.DatoreAnagraficaCompleta.sesso = (Unilav.Model.Sesso)(azienda.anagraficacarica.Sesso == "M" ? 0 : 1);
                        x.DatoreAnagraficaCompleta.nascita = new Unilav.Model.DatoreAnagraficaCompletaNascita();
                        x.DatoreAnagraficaCompleta.nascita.comune = azienda.anagraficacarica.LuogoNascita;
                        if (azienda.anagraficacarica.DataNascita.HasValue)
                            x.DatoreAnagraficaCompleta.nascita.data = azienda.anagraficacarica.DataNascita.Value;
                        if (azienda.anagraficacarica.ScadenzaPermessoEC.HasValue)
                        {
                            x.DatoreDatiExtraCE = new Unilav.Model.DatoreDatiExtraCE();
                            x.DatoreDatiExtraCE.dataScadenzaPS = azienda.anagraficacarica.ScadenzaPermessoEC.Value;
                            x.DatoreDatiExtraCE.motivoPermesso = azienda.anagraficacarica.TipoPermessoEC;
                            x.DatoreDatiExtraCE.tipoDocumento = azienda.anagraficacarica.TipoDocumentoEC;
                            x.DatoreDatiExtraCE.numeroDocumento = azienda.anagraficacarica.NumeroDocumentoEC;
                            x.DatoreDatiExtraCE.questura = azienda.anagraficacarica.QuesturaDocumentoEC;
                            // The officer's citizenship code is matched on CodiceCatastale and
                            // formatted as three digits, for example 42 becomes "042". When there
                            // is no match the default "000" is kept, but SoggiornanteInItalia is
                            // still set.
                            var cittadinanza = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == azienda.anagraficacarica.Cittadinanza);
                            if (cittadinanza != null)
                                x.DatoreAnagraficaCompleta.cittadinanza = cittadinanza.CodiceIstat.ToString("000");
                            // comunque sono i datori quelli con legame di cittadinanza per il momento
                            x.DatoreAnagraficaCompleta.SoggiornanteInItalia = Unilav.Model.SiNo.SI;
                            // The Specified flag is set together with the value. In the shown code
                            // both are set only when the officer has a permit expiry.
                            x.DatoreAnagraficaCompleta.SoggiornanteInItaliaSpecified = true;

                        }
                    }
                }

                // Settore
                try
                {
                    // The sector code is taken from the first aziendeattivita row in the table,
                    // not filtered by idazienda, and split into dotted groups: "123456" becomes
                    // "12.34.56". A missing row or a null code raises NullReferenceException,
                    // which the catch turns into an empty Settore.
                    var tmpsettore = DNROC.aziendeattivita.FirstOrDefault().Atecofin2007;
                    x.Settore = tmpsettore.Substring(0, 2) + "." + tmpsettore.Substring(2, 2) + "." + tmpsettore.Substring(4);
                }
                catch (NullReferenceException)
                {
                    x.Settore = string.Empty;
                }

                // Always marked as not a public administration.
                x.PubblicaAmministrazione = Unilav.Model.SiNo.NO;


                // Sede Legale
                #region Sede Legale
                var sedelegale = new Unilav.Model.IndirizzoConRecapitiItaliano();
                // The legal seat address is built the same way as the worker address: type
                // description, street and house number joined directly.
                sedelegale.Comune = azienda.anagrafica.ComuneLegale;
                sedelegale.cap = azienda.anagrafica.CapLegale;
                sedelegale.Indirizzo = azienda.anagrafica.TipologiaIndirizzoLegale.HasValue ? GestoreTabelle.GetDescrizione(azienda.anagrafica.TipologiaIndirizzoLegale.Value) : string.Empty;
                sedelegale.Indirizzo += azienda.anagrafica.IndirizzoLegale;
                sedelegale.Indirizzo += azienda.anagrafica.NumeroCivicoLegale;
                // Email and phone are set only when non-empty, so empty stored values leave these
                // properties unset.
                if (!string.IsNullOrEmpty(azienda.anagrafica.IndirizzoEmail))
                    sedelegale.email = azienda.anagrafica.IndirizzoEmail;
                if (!string.IsNullOrEmpty(azienda.anagrafica.NumeroTelefono1))
                    sedelegale.telefono = azienda.anagrafica.NumeroTelefono1;

                x.SedeLegale = sedelegale;
                #endregion

                #region Sede di Lavoro
                var sedelavoro = new Unilav.Model.IndirizzoConRecapitiItaliano();


                // With no site anagrafica, the work seat repeats the company's legal address.
                // Otherwise the site's own legal address fields are used.
                if (azienda.anagraficasede == null)
                { // Non ha nessuna sede attivita creata
                    sedelavoro.Comune = azienda.anagrafica.ComuneLegale;
                    sedelavoro.cap = azienda.anagrafica.CapLegale;
                    sedelavoro.Indirizzo = azienda.anagrafica.TipologiaIndirizzoLegale.HasValue ? GestoreTabelle.GetDescrizione(azienda.anagrafica.TipologiaIndirizzoLegale.Value) : string.Empty;
                    sedelavoro.Indirizzo += azienda.anagrafica.IndirizzoLegale;
                    sedelavoro.Indirizzo += azienda.anagrafica.NumeroCivicoLegale;
                }
                else
                {
                    sedelavoro.Comune = azienda.anagraficasede.ComuneLegale;
                    sedelavoro.cap = azienda.anagraficasede.CapLegale;
                    sedelavoro.Indirizzo = azienda.anagraficasede.TipologiaIndirizzoLegale.HasValue ? GestoreTabelle.GetDescrizione(azienda.anagraficasede.TipologiaIndirizzoLegale.Value) : string.Empty;
                    sedelavoro.Indirizzo += azienda.anagraficasede.IndirizzoLegale;
                    sedelavoro.Indirizzo += azienda.anagraficasede.NumeroCivicoLegale;
                }
                // Both branches take the work seat's email and phone from the company anagrafica.
                // The phone is TelefonoDomicilio, while the legal seat uses NumeroTelefono1, and
                // neither is checked for emptiness here.
                sedelavoro.email = azienda.anagrafica.IndirizzoEmail;
                sedelavoro.telefono = azienda.anagrafica.TelefonoDomicilio;
                x.SedeLavoro = sedelavoro;

                #endregion

                return x;
            }
        }


        /// <summary>
        /// Returns true for a null or empty code and for each of the 30 codes listed below, and
        /// false for any other code. The comparison is exact and case-sensitive, so "neet" returns
        /// false.
        /// </summary>
        bool IncentivoEscluso(string IncentivoTipo)
        {
            if (string.IsNullOrEmpty(IncentivoTipo))
                return true;
            if (IncentivoTipo == "TRIE" || IncentivoTipo == "BIEN" || IncentivoTipo == "GAGI" || IncentivoTipo == "BSUD" || IncentivoTipo == "D367" ||
                IncentivoTipo == "OCGI" || IncentivoTipo == "D394" || IncentivoTipo == "GECO" || IncentivoTipo == "GAPP" || IncentivoTipo == "GALT" ||
                IncentivoTipo == "NEET" || IncentivoTipo == "DION" || IncentivoTipo == "IONC" || IncentivoTipo == "NETC" || IncentivoTipo == "NE19" ||
                IncentivoTipo == "NEDE" || IncentivoTipo == "NEGE" || IncentivoTipo == "NEC9" || IncentivoTipo == "OMEZ" || IncentivoTipo == "DEMO" ||
                IncentivoTipo == "MEZC" || IncentivoTipo == "IOMC" || IncentivoTipo == "IOLA" || IncentivoTipo == "ILAV" || IncentivoTipo == "IOLC" ||
                IncentivoTipo == "ILAC" || IncentivoTipo == "IOSS" || IncentivoTipo == "ISOD" || IncentivoTipo == "IREC" || IncentivoTipo == "IRST")
                return true;

            return false;
        }


        /// <summary>
        /// Yearly gross pay for a CCNL and level, or null when the pair is not in
        /// livelliretribuzionianpal. For part time it multiplies the hourly rate by monthly hours
        /// and by the number of monthly payments. For example, LordoMensile 1730, DivisoreOrario
        /// 173 and 20 weekly hours give a rate of 10 and 20*52/12 = 86.666… hours, so 866.666… per
        /// month. With Mensilita 13 that is 11266.666…, which is passed to Arrotonda with 2.
        /// </summary>
        private Decimal? calcolalordoanpal(string ccnl, string livelloInquadramento, decimal? orePartTime)
        {
            int OreSettimanali = 52;
            int Mesi = 12;
            using (LibreriaFilesContext ZENRELOR = new LibreriaFilesContext())
            {
                var livelloinquadramento = ZENRELOR.livelliretribuzionianpal.FirstOrDefault(x => x.CodiceCCNL == ccnl && x.CodiceLivello == livelloInquadramento);
                if (livelloinquadramento == null)
                    return null;
                // Both a null and a zero orePartTime skip the part-time formula and use the
                // full-time product below.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(orePartTime))
                {
                    decimal? tmp;
                    decimal retribuzionestandard = livelloinquadramento.LordoMensile / livelloinquadramento.DivisoreOrario;
                    decimal? oregenerali = orePartTime * OreSettimanali / Mesi;
                    tmp = retribuzionestandard * oregenerali;
                    var mensilita = (decimal)livelloinquadramento.Mensilita;
                    tmp = tmp * mensilita;
                    return (Libreria.FunzioniNumeriche.Arrotonda(tmp.Value, 2));
                }
                // Full time: the monthly gross times the number of monthly payments, for example
                // 1730 * 13 = 22490, with no rounding step.
                return livelloinquadramento.LordoMensile * livelloinquadramento.Mensilita;
            }
        }

        /// <summary>
        /// Looks up the variant and its relationship's hiring and dismissal dates, then hands them
        /// to the three-argument overload. The id passed on is the variant id itself.
        /// </summary>
        public Unimare.RapportoLavoroInizioRapporto GetAssunzioneUnimare(int IdAttivita)
        {
            using (var DNROC = new LibreriaDBContext())
            {

                var rapportilavorofrom = (from rapportilavorovarianti in DNROC.rapportilavorovarianti
                                          join rapportilavoro in DNROC.rapportilavoro on rapportilavorovarianti.IdRapportoLavoro equals rapportilavoro.Id
                                          where rapportilavorovarianti.Id == IdAttivita
                                          select new
                                          {
                                              rapportilavorovarianti.Id
                                              ,
                                              rapportilavoro.DataAssunzione
                                              ,
                                              rapportilavoro.DataLicenziamento
                                          }).FirstOrDefault();

                return GetAssunzioneUnimare(rapportilavorofrom.Id, rapportilavorofrom.DataAssunzione, rapportilavorofrom.DataLicenziamento);
            }

        }

        /// <summary>
        /// Returns the input prefixed with "9999" for each of six recognised codes, for example
        /// "1001" becomes "99991001". Any other input, including null, returns an empty string.
        /// </summary>
        private string convertipat(string tipopat)
        {
            string x = string.Empty;
            switch (tipopat)
            {
                case "0000":
                    x = "99990000";
                    break;
                case "0001":
                    x = "99990001";
                    break;
                case "0002":
                    x = "99990002";
                    break;
                case "1000":
                    x = "99991000";
                    break;
                case "1001":
                    x = "99991001";
                    break;
                case "2000":
                    x = "99992000";
                    break;
            }
            return x;
        }


        /// <summary>
        /// Builds a termination record: the contract comes from getcontratto with the same
        /// ANPAL-minimum flag, and the date and cause code are copied from the arguments as given.
        /// </summary>
        public Unilav.Model.Cessazione GetLicenziamento(int IdAttivita, DateTime dataunilav, string tipolicenziamento, bool swadeguominimoanpal)
        {
            var x = new Model.Cessazione();
            using (var DNROC = new LibreriaDBContext())
            {
                x.Contratto = getcontratto(IdAttivita, swadeguominimoanpal);
                x.data = dataunilav;
                x.codiceCausa = tipolicenziamento;
            }
            return x;
        }

        /// <summary>
        /// Unimare counterpart of GetLicenziamento. The contract comes from getcontrattounimare,
        /// and the cause is stored in codiceCausaMAR.
        /// </summary>
        public Unimare.Cessazione GetLicenziamentoUnimare(int IdAttivita, DateTime dataunilav, string tipolicenziamento)
        {
            var x = new Unimare.Cessazione();
            using (var DNROC = new LibreriaDBContext())
            {
                x.Contratto = getcontrattounimare(IdAttivita);
                x.data = dataunilav;
                x.codiceCausaMAR = tipolicenziamento;
            }
            return x;
        }

        /// <summary>
        /// Wraps getcontratto for callers outside this class, passing both arguments through
        /// unchanged.
        /// </summary>
        public Unilav.Model.Contratto GetContratto(int idattivita, bool swadeguominimoanpal)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                return getcontratto(idattivita, swadeguominimoanpal);
            }
        }

        /// <summary>
        /// Sets the planned end date on the relationship that owns the given variant and saves
        /// through Libreria.GestioneDB.Salvadati. If the variant does not exist, nothing is
        /// written.
        /// </summary>
        internal void Aggiornadatatermine(int idAttivita, DateTime DataUnilav)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                var attivita = DNROC.rapportilavorovarianti.Where(varianti => varianti.Id == idAttivita).FirstOrDefault();
                if (attivita != null)
                {
                    // The date is written on the parent rapportilavoro reached through the
                    // variant's navigation property, not on the variant itself.
                    attivita.rapportilavoro.DataTerminePrevista = DataUnilav;
                    Libreria.GestioneDB.Salvadati(DNROC);
                }
            }
        }

        /// <summary>
        /// Decides whether a variant is a maritime contract from its Unimare fields. A missing
        /// variant counts as not maritime.
        /// </summary>
        public bool IsMarittimo(int idattivita)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                var x =
                    DNROC.rapportilavorovarianti.FirstOrDefault(x => x.Id == idattivita);
                if (x == null)
                    return false;
                // True when VerbaleUnimare is true or when any of the checked Unimare strings is
                // non-empty. A null flag counts as false. The non-short-circuit | evaluates every
                // operand.
                return ((x.VerbaleUnimare ?? false)
                    | !string.IsNullOrEmpty(x.CategoriaIscrizioneUnimare)
                    | !string.IsNullOrEmpty(x.CategoriaIscrizioneUnimare)
                    | !string.IsNullOrEmpty(x.StipulaUnimare)
                    | !string.IsNullOrEmpty(x.LuogoIscrizioneUnimare));
            }
        }

        /// <summary>
        /// Returns the payroll type of the company activity linked to the variant through
        /// IdAziendeAttivita. This can be null if the stored value is null.
        /// </summary>
        internal string GetTipoPaghe(int idAttivita)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                var x = (from rapportilavorovarianti in DNROC.rapportilavorovarianti
                         join aziendeattivita in DNROC.aziendeattivita on rapportilavorovarianti.IdAziendeAttivita equals aziendeattivita.Id
                         where rapportilavorovarianti.Id == idAttivita
                         select aziendeattivita).FirstOrDefault();
                if (x != null)
                    return x.TipoPaghe;
            }
            // Reached when no activity row matches, so callers get an empty string rather than
            // null in that case.
            return string.Empty;
        }

        /// <summary>
        /// Copies the traineeship promoter's tax code, name and type, together with the trainee
        /// category and traineeship type, from the relationship that owns the variant into a new
        /// RapportoLavoroTirocinio.
        /// </summary>
        internal Unilav.Model.RapportoLavoroTirocinio GetDatiTirocinio(int idAttivita)
        {
            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                var rapportolavoro = (from rapportilavorovarianti in DNROC.rapportilavorovarianti
                                      join rapportilavoro in DNROC.rapportilavoro on rapportilavorovarianti.IdRapportoLavoro equals rapportilavoro.Id
                                      where rapportilavorovarianti.Id == idAttivita
                                      select rapportilavoro).FirstOrDefault();

                Model.RapportoLavoroTirocinio rapportiLavoroTirocinio = new Model.RapportoLavoroTirocinio();
                rapportiLavoroTirocinio.CFSoggettoPromotore = rapportolavoro.CFPromotoreTirocinio;
                rapportiLavoroTirocinio.Denominazione = rapportolavoro.DenominazionePromotoreTirocinio;
                rapportiLavoroTirocinio.tipologiaEntePromotore = rapportolavoro.TipologiaPromotoreTirocinio;
                rapportiLavoroTirocinio.CategoriaTirocinante = rapportolavoro.CategoriaTirocinante;
                rapportiLavoroTirocinio.TipologieTirocinio = rapportolavoro.TipologiaTirocinio;

                return rapportiLavoroTirocinio;
            }
        }
    }
}
