/*
 * Reads payroll data through LibreriaDBContext and shapes it into the EsportazioneCP.Model records
 * of an export, one loader per exported table, most of them keyed on an azienda id plus a year and
 * month and grouped by the employee number ProgressivoAssunzione, carried as Matricola. Period
 * filters compare MeseCompetenza, stored as year * 100 + month, with bounds built the same way,
 * and most historical loaders stop at the month before the one being exported. Each loader opens
 * and disposes its own context, so loaders can be called in any order. A few also write:
 * CaricaPosizioniINAIL can renumber transfer codes, CaricaDipendenti reassigns clashing employee
 * numbers, CaricaSedi merges duplicate sites and fills site codes, and AggiornaCodiceEnte,
 * RegistraDefinizione and AggiornaTravasiCP save what they are given. CaricaDipendenti takes its
 * INAIL and INPS position numbers from CaricaPosizioniINAIL and CaricaPosizioniINPS, and the
 * surtax loaders share PrendiCodiceRegione.
 */
using Controlli;
using EsportazioneCP.Model;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Newtonsoft.Json;
using System.Windows;
using static Libreria.FunzioniNumeriche;
using System.Windows.Controls;
using System.Linq.Expressions;
using GestioneAnagrafica.DataAccess;
using mydb=Libreria.DataContext;
using ecp=EsportazioneCP.Model;
using Libreria.GestioneTabelle;
using TipiEnte = Libreria.InfoGlobali.TipoeEnte;

namespace EsportazioneCP.DataAccess
{
    public partial class EsportazioneCPProvider
    {
        /// <summary>
        /// Builds one Aziende row for every company in the aziende table, with no filter, copying
        /// code, studio and tax identifiers from the linked anagrafica.
        /// </summary>
        public ObservableCollection<Aziende> CaricaAziende()
        {
            ObservableCollection<Aziende> ListAz = new ObservableCollection<Aziende>();

            using (var ctx = new LibreriaDBContext())
            {
                // Include loads each company's anagrafica in the same query, because the loop
                // reads tmp.anagrafica for every row.
                var qy = ctx.aziende.Include("anagrafica");
                foreach (var tmp in qy)
                {
                    Aziende Item = new Aziende();
                    // The cast narrows the stored Id to the int used by the Aziende model.
                    Item.Id = (int)tmp.Id;
                    Item.Codice = tmp.Codice;
                    Item.RagionprineVane = tmp.anagrafica.RagionprineVane;
                    Item.CodiceFiscale = tmp.anagrafica.CodiceFiscale;
                    Item.PartitaIva = tmp.anagrafica.PartitaIva;
                    // A null or empty internal description falls back to RagionprineVane, so the
                    // list always has a label to show when the name is set.
                    if (String.IsNullOrEmpty(tmp.anagrafica.DescrizioneInterna))
                        Item.DescrizioneInterna = tmp.anagrafica.RagionprineVane;
                    else
                        Item.DescrizioneInterna = tmp.anagrafica.DescrizioneInterna;

                    Item.IdAnagrafica = tmp.anagrafica.Id;
                    Item.IdStudio = tmp.Studio;
                    ListAz.Add(Item);
                }
            }

            return ListAz;
        }

        /// <summary>
        /// Returns the company's current representative, or null when there is none. Only
        /// appointments of the five listed role types with no DataFineNomina count; when several
        /// match, the one with the lowest Id is returned.
        /// </summary>
        internal aziendecarichprinevani CaricaRappresentante(int idazienda)
        {
            using (var ctx = new LibreriaDBContext())
            {
                aziendecarichprinevani Contratto = ctx.aziendecarichprinevani.OrderBy(x => x.Id).FirstOrDefault(x => x.IdAziende == idazienda && (x.Carica == (int)TipiCarica.Titolare || x.Carica == (int)TipiCarica.RappresentanteLegale || x.Carica == (int)TipiCarica.Amministratore ||
                                                                                                                    x.Carica == (int)TipiCarica.LiquidatorePersonaFisica || x.Carica == (int)TipiCarica.CuratoreFallimentarePersonaFisica) && x.DataFineNomina == null);
                return Contratto;
            }
        }

        /// <summary>
        /// Returns the company's INAIL positions in Id order. With swcodicitravaso set it first
        /// renumbers CodiceTravaso as 1, 2, 3 in that same order and saves each change, so
        /// positions with Ids 10, 12 and 15 get codes 1, 2 and 3. CaricaDipendenti passes false and
        /// reads the stored codes as they are.
        /// </summary>
        internal ObservableCollection<aziendeinailposizioni> CaricaPosizioniINAIL(int idazienda, bool swcodicitravaso)
        {
            ObservableCollection<aziendeinailposizioni> ListPosizioni = new ObservableCollection<aziendeinailposizioni>();

            using (var ctx = new LibreriaDBContext())
            {
                List<aziendeinailposizioni> ListINAIL = ctx.aziendeinailposizioni.OrderBy(x => x.Id).Where(x => x.IdAzienda == idazienda).ToList();

                //se richiesto rinumero i codici travaso delle posizioni

                if (swcodicitravaso)
                {
                    int lg = 1;
                    foreach (aziendeinailposizioni PosINAIL in ListINAIL)
                    {
                        // The row is fetched from the same context that loaded the list; both Item
                        // and PosINAIL get the new code, so the saved row and the returned list
                        // agree.
                        aziendeinailposizioni Item = ctx.aziendeinailposizioni.First(x => x.Id == PosINAIL.Id);
                        Item.CodiceTravaso = lg;
                        PosINAIL.CodiceTravaso = lg;
                        // Saving inside the loop writes one position at a time; a failure partway
                        // leaves the earlier positions already renumbered.
                        ctx.SaveChanges();

                        lg++;
                    }
                }

                ListPosizioni = new ObservableCollection<aziendeinailposizioni>(ListINAIL);
            }

            return ListPosizioni;
        }

        /// <summary>
        /// Returns the company's INPS positions with a Matricola of at least ten characters,
        /// ordered by Id. CaricaDipendenti exports the 1-based place of a position in this list, so
        /// adding or removing a qualifying position shifts the numbers of those after it.
        /// </summary>
        internal ObservableCollection<aziendeenti> CaricaPosizioniINPS(int idazienda)
        {
            ObservableCollection<aziendeenti> ListEnti = new ObservableCollection<aziendeenti>();

            using (var ctx = new LibreriaDBContext())
            {
                var qy = ctx.aziendeenti.OrderBy(x => x.Id).Where(x => x.IdAziende == idazienda && (x.TipoEnte == (int)TipiEnte.INPS) && x.Matricola != null && x.Matricola.Length >= 10);
                ListEnti = new ObservableCollection<aziendeenti>(qy);
            }

            return ListEnti;
        }

        /// <summary>
        /// Returns the company's INPS positions that carry agricultural identifiers: DACida and
        /// DAProgressivo both set and non-zero, and DAComune neither null nor empty. Order is by
        /// Id.
        /// </summary>
        internal ObservableCollection<aziendeenti> CaricaPosizioniAgricole(int idazienda)
        {
            ObservableCollection<aziendeenti> ListEnti = new ObservableCollection<aziendeenti>();

            using (var ctx = new LibreriaDBContext())
            {
                var qy = ctx.aziendeenti.OrderBy(x => x.Id).Where(x => x.IdAziende == idazienda && (x.TipoEnte == (int)TipiEnte.INPS) && x.DACida != null && x.DACida != 0 && x.DAProgressivo != null && x.DAProgressivo != 0 && x.DAComune != null && x.DAComune != "");
                ListEnti = new ObservableCollection<aziendeenti>(qy);
            }

            return ListEnti;
        }
        /// <summary>
        /// Builds one Dipendenti export record per employment of the company that has a variant in
        /// force by month end. The variant with the latest Decorrenza on or before that date drives
        /// qualification, level, part-time, INAIL, INPS and ENPALS fields; personal data comes from
        /// GestioneAnagraficaProvider and town names from RicercaComuneProvider. Any exception
        /// stops the loop, shows the company id and the last employment id, and returns the records
        /// built so far.
        /// </summary>
        internal ObservableCollection<EsportazioneCP.Model.Dipendenti> CaricaDipendenti(int idazienda, DateTime datarif)
        {
            int IdRapporto = 0;
            // For datarif 1 March 2024 this is 31 March 2024; it is the cut-off for picking the
            // variant and for reporting a dismissal date.
            DateTime dataFineMese = datarif.AddMonths(1).AddDays(-1);
           
            // Passing false reads the stored INAIL transfer codes without renumbering them.
            ObservableCollection<aziendeinailposizioni> aziendeinailposizionis = CaricaPosizioniINAIL(idazienda, false);
            ObservableCollection<aziendeenti> aziendeenti = CaricaPosizioniINPS(idazienda);

            ObservableCollection<EsportazioneCP.Model.Dipendenti> dipendentissss = new ObservableCollection<EsportazioneCP.Model.Dipendenti>();

            using (var BRIRAFEN = new LibreriaDBContext())
            {
                try
                {
                    // Loads every employment of the company with its variants and per-variant
                    // lookups in one projection. anagraficadatiannuali is the annual row whose
                    // AnnoDecorrenza equals datarif's year; vocetredicesima and
                    // vocequattordicesima list the "O" items of the variant's item structure with
                    // multiplier type 7 or 8, and below only whether they are empty matters.
                    var rapporti = BRIRAFEN.rapportilavoro.Where(Trapp => Trapp.IdAzienda == idazienda).Select(x => new
                    {
                        rapporto = x,
                        statocivile = x.anagrafica.StatoCivile,
                        titolostudio = x.anagrafica.TitoloStudio,
                        anagraficadatiannuali = x.anagrafica.anagraficadatiannuali.FirstOrDefault(x => x.AnnoDecorrenza == datarif.Year),
                        varianti = x.rapportilavorovarianti.Select(Tvar => new
                        {
                            variante = Tvar,
                            qualifica = Tvar.qualifiche,
                            livello = Tvar.livelli.Codice,
                            contratto = Tvar.contratti,
                            tipopaghe = Tvar.aziendeattivita.TipoPaghe,
                            entiinps = Tvar.aziendeattivita.aziendeattivitaenti.Where(x => x.aziendeenti.TipoEnte == 1215),
                            LSA = Tvar.aziendeattivita.aziendesedi.Codice,
                            vocetredicesima = BRIRAFEN.vocipagaselezionivoci.Where(Tsel => Tsel.vocipagaselezioni.IdSelezione == Tvar.IdStrutturaVoci && Tsel.vocipagaselezioni.Tipo == "O" && Tsel.vocipaga.TipoMoltiplicatore == 7).ToList(),
                            vocequattordicesima = BRIRAFEN.vocipagaselezionivoci.Where(Tsel => Tsel.vocipagaselezioni.IdSelezione == Tvar.IdStrutturaVoci && Tsel.vocipagaselezioni.Tipo == "O" && Tsel.vocipaga.TipoMoltiplicatore == 8).ToList()
                        }).ToList()
                    }).ToList();

                    // Max throws on an empty sequence, so a company with no employments goes
                    // straight to the catch and gets an empty list.
                    int maxProgressivoAssunzione = rapporti.Max(x => x.rapporto.ProgressivoAssunzione);

                    foreach (var item in rapporti)
                    {
                        //Se la matricola è già stata usata si assegna un nuovo progressivo
                        if (dipendentissss.FirstOrDefault(o => o.Matricola == item.rapporto.ProgressivoAssunzione.ToString()) != null)
                        {
                            // The new number is one past the highest seen, and each later clash
                            // moves it on again: with numbers 1, 2, 2 the third employment becomes
                            // 3. Only employments already turned into records count as taken, so
                            // one skipped for lacking a variant does not reserve its number.
                            maxProgressivoAssunzione++;
                            item.rapporto.ProgressivoAssunzione = maxProgressivoAssunzione;
                            // The employment entity in the projection is tracked by BRIRAFEN, so
                            // SaveChanges writes the new ProgressivoAssunzione to the database,
                            // not only to this export.
                            BRIRAFEN.SaveChanges();
                        }

                        // Kept in a variable declared before the try so the catch can report which
                        // employment was being processed.
                        IdRapporto = item.rapporto.Id;

                        //Nella busta paga fare attenzione che la variante scelta sia più aggiornata fra tutte
                        var variante = item.varianti.Where(o => o.variante.Decorrenza <= dataFineMese).OrderByDescending(o => o.variante.Decorrenza).FirstOrDefault();

                        // An employment whose variants all start after month end produces no
                        // record and is not in the export.
                        if (variante != null)
                        {
                            EsportazioneCP.Model.Dipendenti dipendente = new EsportazioneCP.Model.Dipendenti();

                            //Matricola
                            dipendente.Matricola = item.rapporto.ProgressivoAssunzione.ToString();

                            //Qualifica
                            if (variante.tipopaghe == "P") // collab a progetto
                            {
                                // Project collaborators always get qualification "C" with
                                // sub-qualification "0", whatever their qualification row says.
                                dipendente.Qualifica = "C";
                                dipendente.SubQualifica = "0";
                            }
                            else if (variante.tipopaghe == "T") // lavoro domestico
                            {
                                // Domestic workers always get "Y" for both qualification and
                                // sub-qualification.
                                dipendente.Qualifica = "Y";
                                dipendente.SubQualifica = "Y";
                            }
                            else
                            {
                                // Other pay types take both codes from the qualification; a null
                                // qualification yields "Y" from each helper.
                                dipendente.Qualifica = ValoreQualifica(variante.qualifica);
                                dipendente.SubQualifica = ValoreSubQualifica(variante.qualifica, variante.variante);
                            }

                            //Tipo Rapporto
                            dipendente.TipoRapporto = "";

                            // FullTime/PartTime
                            dipendente.TipoPaga = "O";
                            // Pay type stays "O" unless the variant's TipoRetribuzione is "M".
                            if (variante.variante.TipoRetribuzione == "M") // Mensile
                                dipendente.TipoPaga = "M";

                            // PartTime is the part-time hours as a percentage of the contract's
                            // weekly hours: 20 hours against 40 give 50, 30 against 40 give 75.
                            // Any dot in the result becomes a comma. With null or zero OrePartTime
                            // the field stays unset.
                            if (!FunzioniNumeriche.IsNullOrZero(variante.variante.OrePartTime))
                                dipendente.PartTime = ((variante.variante.OrePartTime * 100) / variante.contratto.OreSettimanali).ToString().Replace(".",",");
                            // The part-time type is copied from the variant even for full-time
                            // employees.
                            dipendente.TipoPartTime = variante.variante.TipoParttimeUniemens;

                            //Dati anagrafici
                            var anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(item.rapporto.IdAnagrafica);
                            // LuogoNascita is a town code; when GetComune finds nothing, birth
                            // town and province stay empty.
                            var Comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(anagrafica.LuogoNascita);

                            dipendente.Cognome = anagrafica.Cognome;
                            dipendente.Nome = anagrafica.Nome;
                            dipendente.Sesso = anagrafica.Sesso;

                            // A missing birth date leaves DataNascita unset rather than writing a
                            // default.
                            if (anagrafica.DataNascita != null)
                                dipendente.DataNascita = ((DateTime)anagrafica.DataNascita).ToString("0dMMyyyy");

                            if (Comune != null)
                            {
                                dipendente.ComuneNascita = Comune.Descrizione;
                                // Codes starting with "Z" get province "EE" instead of the town's
                                // CodiceAuto; the domicile below follows the same rule.
                                if (!anagrafica.LuogoNascita.StartsWith("Z"))
                                    dipendente.ProvinciaNascita = Comune.CodiceAuto;
                                else
                                    dipendente.ProvinciaNascita = "EE";
                            }

                            dipendente.CodiceFiscale = anagrafica.CodiceFiscale;
                            dipendente.TipoIndirizzo = "";
                            // Only the legal address is exported, as domicile; address type and
                            // street number stay empty.
                            dipendente.Indirizzo = anagrafica.IndirizzoLegaleCompleto;
                            dipendente.NumeroCivico = "";
                            if (anagrafica.ComuneLegale != null)
                            {
                                var comuneSoggiorno = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(anagrafica.ComuneLegale);
                                if (comuneSoggiorno != null)
                                {
                                    dipendente.ComuneDomicilio = comuneSoggiorno.Descrizione;
                                    if (!anagrafica.ComuneLegale.StartsWith("Z"))
                                        dipendente.ProvinciaDomicilio = comuneSoggiorno.CodiceAuto;
                                    else
                                        dipendente.ProvinciaDomicilio = "EE";
                                }
                            }

                            // CAP and town code of the domicile are copied even when the town
                            // lookup above found nothing.
                            dipendente.CapDomicilio = anagrafica.CapLegale;
                            dipendente.CodiceComuneDomicilio = anagrafica.ComuneLegale;

                            //Azzero gli indirizzi residenza
                            dipendente.IndirizzoResidenza = "";
                            dipendente.ComuneResidenza = "";
                            dipendente.ProvinciaResidenza = "";
                            dipendente.CapResidenza = "";

                            // The second qualification, sub-qualification and number fields repeat
                            // the first ones unchanged.
                            dipendente.Qualifica2 = dipendente.Qualifica;
                            dipendente.SubQualifica2 = dipendente.SubQualifica;
                            dipendente.Matricola2 = dipendente.Matricola;

                            //Dati specifici rapporto
                            dipendente.MatricolaProvenienza = item.rapporto.MatricolaProvenienza;
                            // ValorePosizione turns the employment Stato into a position letter,
                            // "F" by default.
                            dipendente.Posizione = ValorePosizione(item.rapporto);

                            dipendente.DataAssunzione = item.rapporto.DataAssunzione.ToString("0dMMyyyy");
                            // A dismissal after month end is not reported, so someone leaving next
                            // month still appears in service for this one.
                            if (item.rapporto.DataLicenziamento != null && item.rapporto.DataLicenziamento <= dataFineMese)
                                dipendente.DataLicenziamento = ((DateTime)item.rapporto.DataLicenziamento).ToString("0dMMyyyy");
                            // Cessation and hiring types are copied from the employment as stored,
                            // without mapping.
                            dipendente.TipoCessazione = item.rapporto.TipoLicenziamentoUniemens;
                            dipendente.TipoAssunzione = item.rapporto.TipoAssunzioneUniemens;

                            //Livello
                            dipendente.CodiceLivello = variante.livello;
                            if (variante.contratto.swEdilizia && ((variante.qualifica.QualificaAssicurativa == "1" || variante.qualifica.QualificaAssicurativa == "5" || variante.qualifica.QualificaAssicurativa == "O"))) //TIPICA o OPERAIO
                            {
                                switch (variante.livello)
                                {
                                    case "1":
                                        dipendente.CodiceLivello = "OC";
                                        break;
                                    case "2":
                                        dipendente.CodiceLivello = "OQ";
                                        break;
                                    case "3":
                                        dipendente.CodiceLivello = "OS";
                                        break;
                                    case "4":
                                        dipendente.CodiceLivello = "OE";
                                        break;
                                }
                            }
                            else if (variante.contratto.swEdilizia && (variante.qualifica.QualificaAssicurativa != "1" && variante.qualifica.QualificaAssicurativa != "5" && variante.qualifica.QualificaAssicurativa != "O"))// tutte le altre non typiche
                            {
                                switch (variante.livello)
                                {
                                    case "1I":
                                        dipendente.CodiceLivello = "1";
                                        break;
                                    case "2I":
                                        dipendente.CodiceLivello = "2";
                                        break;
                                    case "3I":
                                        dipendente.CodiceLivello = "3";
                                        break;
                                    case "4I":
                                        dipendente.CodiceLivello = "4";
                                        break;
                                }
                            }
                            else
                            {
                                if (variante.livello == "I")
                                    dipendente.CodiceLivello = "1";
                                else if (variante.livello == "II")
                                    dipendente.CodiceLivello = "2";
                                else if (variante.livello == "III")
                                    dipendente.CodiceLivello = "3";
                                else if (variante.livello == "IV")
                                    dipendente.CodiceLivello = "4";
                                else if (variante.livello == "V")
                                    dipendente.CodiceLivello = "5";
                                else if (variante.livello == "VI")
                                    dipendente.CodiceLivello = "6";
                                else if (variante.livello == "VII")
                                    dipendente.CodiceLivello = "7";
                            }

                            // Fixed-term flag and reason stay blank; only the planned end date is
                            // written when present.
                            dipendente.TempoDeterminato = "";
                            dipendente.CausaleScadenza = "";
                            if (item.rapporto.DataTerminePrevista != null)
                                dipendente.ScadenzaTD = ((DateTime)item.rapporto.DataTerminePrevista).ToString("0dMMyyyy");

                            // Job description comes from the chosen variant, so it follows the
                            // latest variant in force.
                            dipendente.Mansione = variante.variante.Mansioni;

                            //PosizioneINAIL
                            if (variante.variante.IdPosizioneInail != null)
                            {
                                // The position is searched among those loaded at the start and its
                                // CodiceTravaso padded to three digits: 7 gives "007". A variant
                                // pointing at a position not in that list leaves the field empty.
                                var inail = aziendeinailposizionis.FirstOrDefault(x => x.Id == variante.variante.IdPosizioneInail);
                                if (inail != null)
                                    dipendente.PosizioneINAIL = ((int)inail.CodiceTravaso).ToString("000");
                            }

                            //PosizioneINPS
                            if (variante.entiinps != null)
                                if (variante.entiinps.Count() != 0)
                                {
                                    // Only the first linked ente is used. PosizioneINPS is its
                                    // 1-based place in the list from CaricaPosizioniINPS: the
                                    // third position by Id gives "3". An ente absent from that
                                    // list, such as one whose Matricola is shorter than ten
                                    // characters, leaves the field empty.
                                    var enti = aziendeenti.FirstOrDefault(x => x.Id == variante.entiinps.First().aziendeenti.Id);
                                    if (enti != null)
                                        dipendente.PosizioneINPS = (aziendeenti.IndexOf(aziendeenti.FirstOrDefault(x => x.Id == variante.entiinps.First().aziendeenti.Id)) + 1).ToString();
                                }

                            //QualificaISTAT
                            dipendente.QualificaISTAT = variante.variante.CP2011;

                            //Stato civile
                            dipendente.StatoCivile = ValoreStatoCivile(item.statocivile);

                            //Titolo studio
                            dipendente.TitoloStudio = ValoreTitoloStudio(item.titolostudio);

                            // LSA
                            if (variante.LSA != 0)
                                dipendente.LSA = variante.LSA.ToString("00");

                            // For domestic work and collaborators the level set above is replaced
                            // by "YYY" or "CCC", so the level mapping only matters for the other
                            // pay types.
                            if (variante.tipopaghe == "T") //Lavoro domestico
                                dipendente.CodiceLivello = "YYY";
                            else if (variante.tipopaghe == "P")//Collaboratori
                            {
                                dipendente.CodiceLivello = "CCC";
                                // Collaborator relationship type, activity type and other
                                // insurance are copied from the variant as stored.
                                dipendente.TipoRapportoCollaboratori = variante.variante.TipoRapportoCollaboratoriUniemens;
                                dipendente.TipoAttivitaCollaboratori = variante.variante.TipoAttivitaCollaboratoriUniemens;
                                dipendente.AltraAssicurazioneCollaboratori = variante.variante.AltraAssicurazioneCollaboratori;
                                // Aliquota is "P075" when another insurance is recorded for the
                                // collaborator and "P076" otherwise.
                                if (!string.IsNullOrEmpty(variante.variante.AltraAssicurazioneCollaboratori))
                                    dipendente.Aliquota = "P075";
                                else
                                    dipendente.Aliquota = "P076";

                                dipendente.Compenso = FunzioniNumeriche.ToDecimal(variante.variante.RateoCompensoCollaboratori);
                            }

                            //Tredicesima/Quattordicesima
                            if (variante.vocetredicesima != null)
                                if (variante.vocetredicesima.Count() != 0)
                                    dipendente.LiquidazioneTredicesima = "E";
                            // As for the thirteenth above, at least one matching item marks the
                            // fourteenth month as "E"; with none the field stays unset.
                            if (variante.vocequattordicesima != null)
                                if (variante.vocequattordicesima.Count() != 0)
                                    dipendente.LiquidazioneQuattordicesima = "E";

                            // Tax fields come from the employee's annual data for datarif's year;
                            // without that row none of them are set, the deduction-exclusion flags
                            // included.
                            if (item.anagraficadatiannuali != null)
                            {
                                //Aliquota fiscale fissa
                                dipendente.AliquotaFiscaleFissa = FunzioniNumeriche.ToDecimal(item.anagraficadatiannuali.AlqFiscaleFissa);

                                // RedditoPresunto is exported only when the monthly deduction type
                                // is "R". For the exclusion below, the personal-deduction
                                // exclusion on the annual data ("N") takes priority over the
                                // employment's own flag ("F").
                                if (item.anagraficadatiannuali.TipoDetrazioneMensile == "R")
                                    dipendente.RedditoPresunto = FunzioniNumeriche.ToDecimal((decimal?)item.anagraficadatiannuali.RedditoPresunto);

                                //Esclusione detrazioni
                                if (item.anagraficadatiannuali.swEsclDetrazioniPersonali.GetValueOrDefault())
                                    dipendente.EsclusioneDetrazioni = "N";
                                else if (item.rapporto.swEsclusioneDetrazione.GetValueOrDefault())
                                    dipendente.EsclusioneDetrazioni = "F";
                            }

                            //Bonus
                            if (item.rapporto.swEsclusioneBonusDL662014.GetValueOrDefault())
                                dipendente.TipoTrattamentoIntegrativo = "X";
                            else if (item.rapporto.swBonusAConguaglio.GetValueOrDefault())
                                dipendente.TipoTrattamentoIntegrativo = "C";

                            //Bonus Fiscale
                            if (item.rapporto.swEsclusioneBonusFiscale.GetValueOrDefault())
                            {
                                // As for TipoTrattamentoIntegrativo above, exclusion ("X") wins
                                // over year-end settlement ("C"); with neither flag both fields
                                // stay unset.
                                dipendente.TipoBonusFiscale = "X";
                                dipendente.TipoDetrazioneBonusFiscale = "X";
                            }
                            else if (item.rapporto.swBonusFiscaleAConguaglio.GetValueOrDefault())
                            {
                                dipendente.TipoBonusFiscale = "C";
                                dipendente.TipoDetrazioneBonusFiscale = "C";
                            }

                            //ENPALS
                            string _tipolavoratoreenpals = string.Empty;
                            // The qualification's ENPALS code maps to a worker type, for example
                            // "C3" to "SC" and "T" to "ST"; other codes give none.
                            if (!string.IsNullOrEmpty(variante.qualifica.CodiceEnpals))
                            {
                                switch (variante.qualifica.CodiceEnpals)
                                {
                                    case "C3":
                                        _tipolavoratoreenpals = "SC";
                                        break;
                                    case "Y3":
                                        _tipolavoratoreenpals = "SY";
                                        break;
                                    case "R3":
                                        _tipolavoratoreenpals = "SR";
                                        break;
                                    case "X3":
                                        _tipolavoratoreenpals = "SX";
                                        break;
                                    case "T":
                                        _tipolavoratoreenpals = "ST";
                                        break;
                                    case "Z":
                                        _tipolavoratoreenpals = "SZ";
                                        break;
                                }
                            }
                            // The employment's own worker type overrides the derived one when it
                            // is one of the nine listed codes; any other value keeps what the
                            // qualification gave.
                            switch (item.rapporto.TipoLavoratoreUniemens)
                            {
                                case "SC":
                                case "SY":
                                case "SR":
                                case "SX":
                                case "ST":
                                case "SZ":
                                case "SI":
                                case "SB":
                                case "SG":
                                    _tipolavoratoreenpals = item.rapporto.TipoLavoratoreUniemens;
                                    break;
                            }

                            // Without a worker type no ENPALS field is set. CodiceEnte without a
                            // slash is the qualification alone; with one it is split at the first
                            // slash, so "1234/AB" gives matricola "1234" and qualification "AB".
                            if (!string.IsNullOrEmpty(_tipolavoratoreenpals))
                            {
                                dipendente.TipoLavoratoreEnpals = _tipolavoratoreenpals;
                                if (!string.IsNullOrEmpty(variante.variante.CodiceEnte))
                                {
                                    if (!variante.variante.CodiceEnte.Contains("/"))
                                    {
                                        dipendente.QualificaEnpals = variante.variante.CodiceEnte;
                                    }
                                    else
                                    {
                                        var _index = variante.variante.CodiceEnte.IndexOf("/");
                                        dipendente.MatricolaEnpals = variante.variante.CodiceEnte.Substring(0, _index);
                                        dipendente.QualificaEnpals = variante.variante.CodiceEnte.Substring(_index + 1);
                                    }
                                }
                            }

                            // Only records that get this far are added, and their Matricola is
                            // what the clash check at the top of the loop compares against.
                            dipendentissss.Add(dipendente);
                        }



                    }
                }
                catch (Exception)
                {
                    // The two message boxes show the company id and the last employment id; the
                    // exception itself is discarded and the partial list is returned.
                    MessageBox.Show(idazienda.ToString());
                    MessageBox.Show(IdRapporto.ToString());
                }
            }
            return dipendentissss;
        }
        /// <summary>
        /// Maps an insurance qualification to the sub-qualification code. Any part-time hours give
        /// "P" whatever the qualification, and a null qualification gives "Y". For full time, "5"
        /// maps to "4" and "W" to "A", the other listed codes map to themselves, and an unlisted
        /// code returns an empty string.
        /// </summary>
        private string ValoreSubQualifica(qualifiche qualifica, rapportilavorovarianti variante)
        {
            string risultato = string.Empty;
            if (qualifica != null)
            {
                if (Libreria.FunzioniNumeriche.IsNullOrZero(variante.OrePartTime))
                {
                    if (qualifica.QualificaAssicurativa == "1")
                        risultato = "1";
                    else
                        if (qualifica.QualificaAssicurativa == "2")
                            risultato = "2";
                        else
                            if (qualifica.QualificaAssicurativa == "3")
                            risultato = "3";
                        else
                            if (qualifica.QualificaAssicurativa == "5")
                            risultato = "4";
                        else
                            if (qualifica.QualificaAssicurativa == "Q")
                                risultato = "Q";
                            else
                                if (qualifica.QualificaAssicurativa == "6")
                                risultato = "6";
                            else
                                if (qualifica.QualificaAssicurativa == "7")
                                risultato = "7";
                            else
                                    if (qualifica.QualificaAssicurativa == "8")
                                    risultato = "8";
                                    else
                                        if (qualifica.QualificaAssicurativa == "W")
                                        risultato = "A";
                                    else
                                        if (qualifica.QualificaAssicurativa == "R")
                                        risultato = "R";
                }
                else
                {
                    risultato = "P";
                }
            }
            else
            {
                risultato = "Y";
            }
            return risultato;
        }
        /// <summary>
        /// Maps the employment Stato to a position letter: "L" gives "D" when
        /// TipoLicenziamentoUniemens is "4" and "C" otherwise, "S" gives "A", "P" gives "B", "T"
        /// and "I" give "L", and any other state, null included, keeps "F".
        /// </summary>
        private string ValorePosizione(rapportilavoro rapporto)
        {
            string risultato = "F";
            if (rapporto.Stato == "L")
                if (rapporto.TipoLicenziamentoUniemens == "4")
                    risultato = "D";
                else
                    risultato = "C";
            else
                if (rapporto.Stato == "S")
                risultato = "A";
            else
                if (rapporto.Stato == "P")
                risultato = "B";
            else
                if (rapporto.Stato == "T" || rapporto.Stato == "I")
                risultato = "L";
            return risultato;
        }
        /// <summary>
        /// Maps an insurance qualification to the export's qualification code: "2", "Q" and "R"
        /// give "1"; "1", "6" and "W" give "3"; "5" gives "4"; "7" gives "5"; "8" and "9" give
        /// themselves; "3" gives "D". A null qualification gives "Y" and an unlisted code an empty
        /// string.
        /// </summary>
        private string ValoreQualifica(qualifiche qualifica)
        {
            string risultato = string.Empty;
            if (qualifica != null)
            {
                if (qualifica.QualificaAssicurativa == "2" || qualifica.QualificaAssicurativa == "Q")
                    risultato = "1";
                else
                    if (qualifica.QualificaAssicurativa == "1")
                    risultato = "3";
                else
                    if (qualifica.QualificaAssicurativa == "5")
                    risultato = "4";
                else
                    if (qualifica.QualificaAssicurativa == "6")
                    risultato = "3";
                else
                    if (qualifica.QualificaAssicurativa == "7")
                    risultato = "5";
                else
                    if (qualifica.QualificaAssicurativa == "8")
                    risultato = "8";
                else
                    if (qualifica.QualificaAssicurativa == "9")
                    risultato = "9";
                else
                    if (qualifica.QualificaAssicurativa == "3")
                    risultato = "D"; //Non specificata, ripresa da noi
                else
                    if (qualifica.QualificaAssicurativa == "W")
                    risultato = "3";
                else
                    if (qualifica.QualificaAssicurativa == "R")
                    risultato = "1";
            }
            else
            {
                risultato = "Y";
            }
            return risultato;
        }
        /// <summary>
        /// Maps the marital status letter: "C" to "2", "V" to "3", "S" to "4", "D" to "5", and
        /// anything else, null included, to "1".
        /// </summary>
        private string ValoreStatoCivile(string statocivile)
        {
            string risultato = "1";
            switch (statocivile)
            {
                case "C":
                    risultato = "2";
                    break;
                case "V":
                    risultato = "3";
                    break;
                case "S":
                    risultato = "4";
                    break;
                case "D":
                    risultato = "5";
                    break;
            }
            return risultato;

        }

        /// <summary>
        /// Maps the stored education code: "10" to "2", "20" to "3", "40" to "4", "30" to "5", "50"
        /// to "6", "60" to "7", "70" to "8", "80" to "9". Any other value, null included, gives
        /// "1".
        /// </summary>
        private string ValoreTitoloStudio(string titolostudio)
        {
            string risultato = "1";
            switch (titolostudio)
            {
                case "10":
                    risultato = "2";
                    break;
                case "20":
                    risultato = "3";
                    break;
                case "40":
                    risultato = "4";
                    break;
                case "30":
                    risultato = "5";
                    break;
                case "50":
                    risultato = "6";
                    break;
                case "60":
                    risultato = "7";
                    break;
                case "70":
                    risultato = "8";
                    break;
                case "80":
                    risultato = "9";
                    break;
            }
            return risultato;
        }
        /// <summary>
        /// Writes to the exportcp table of LibreriaFilesContext, not to the payroll database the
        /// loaders read.
        /// </summary>
        internal void RegistraDefinizione(string codicetabella, int codicecampo, string descrizione)
        {
            using (var db = new Libreria.DataContext.LibreriaFilesContext())
            {
                // Table code and field code together act as the key. An existing definition has
                // only bridator description overwritten, so calling this again with the same key never
                // adds a duplicate.
                var codice = db.exportcp.FirstOrDefault(x => x.CodiceTabella == codicetabella && x.CodiceCampo == codicecampo);
                if (codice == null)
                {
                    codice = new exportcp { CodiceTabella = codicetabella, CodiceCampo = codicecampo };
                    db.Add(codice);
                }
                codice.Descrizione = descrizione;
                db.SaveChanges();
            }
        }

        /// <summary>
        /// Returns one activity of the company: the lowest Codice among those with an Atecofin2007
        /// code, else the lowest Codice overall, else null. The object created on the first line is
        /// always replaced by a query result, so a company without activities yields null, not an
        /// empty activity.
        /// </summary>
        internal aziendeattivita GetAttivita(int idazienda)
        {
            aziendeattivita attivita = new aziendeattivita();
            using (var db = new Libreria.DataContext.LibreriaDBContext())
            {
                attivita = db.aziendeattivita
                    .Where(x => x.IdAziende == idazienda && !string.IsNullOrEmpty(x.Atecofin2007))
                    .OrderBy(o => o.Codice)
                    .FirstOrDefault();
                if (attivita == null)
                    attivita = db.aziendeattivita.Where(x => x.IdAziende == idazienda).OrderBy(o => o.Codice).FirstOrDefault();
            }
            return attivita;
        }

        /// <summary>
        /// Stores ordine as the CodiceTravaso of one company ente; an unknown id is ignored without
        /// error.
        /// </summary>
        internal void AggiornaCodiceEnte(int id, int ordine)
        {
            using (var db = new Libreria.DataContext.LibreriaDBContext())
            {
                var azie = db.aziendeenti.FirstOrDefault(x => x.Id == id);
                if(azie != null)
                {
                    azie.CodiceTravaso = ordine;
                    db.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Sums hours and taxable pay per employee and INAIL position from January to meseinail of
        /// anno, both included: anno 2024 and meseinail 6 give 202401 to 202406. Unlike most
        /// loaders here the chosen month itself counts. Only payslips linked to an INAIL position
        /// with a transfer code are read.
        /// </summary>
        internal ObservableCollection<DatiInail> CaricaDatiInail(int idazienda, int anno, int meseinail)
        {
            int mesedal = anno * 100 + 1;
            int meseal = anno * 100 + meseinail;

            ObservableCollection<DatiInail> dati = new ObservableCollection<DatiInail>();
            using (var db = new Libreria.DataContext.LibreriaDBContext())
            {
                var cedolinipiede = db.cedolinipiede.Where(Tpiede => Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                                                                            && Tpiede.cedolini.cedolinitipi.MeseCompetenza >= mesedal && Tpiede.cedolini.cedolinitipi.MeseCompetenza <= meseal
                                                                            && Tpiede.cedolini.aziendeinailposizioni != null)
                    .Select(x => new
                    {
                        x.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione,
                        x.ImponibilprineVane,
                        OreLavorate = x.cedolini.OreLavorate,
                        CodiceTravaso = x.cedolini.aziendeinailposizioni.CodiceTravaso
                    }).Where(x => x.CodiceTravaso != null).ToList();
                // Lines are matched by Matricola, so employments sharing a number are merged into
                // one line.
                foreach (var item in cedolinipiede)
                {
                    var linea = dati.FirstOrDefault(x => x.Matricola == item.ProgressivoAssunzione);
                    if (linea == null)
                    {
                        linea = new DatiInail { Matricola = item.ProgressivoAssunzione };
                        dati.Add(linea);
                    }
                    // Each employee has at most ten positions. A payslip goes into the first slot
                    // that already holds bridator transfer code, or else into the first empty slot (0).
                    // Once all ten slots hold other codes, the payslip's hours and pay are not
                    // counted.
                    for (int i = 0; i < 10; i++)
                    {
                        if (linea.Codice[i] == item.CodiceTravaso || linea.Codice[i] == 0)
                        {
                            try
                            {
                                linea.Codice[i] = item.CodiceTravaso.Value;
                            }
                            catch (Exception ex)
                            {
                                System.Windows.MessageBox.Show(ex.InnerException.Message);
                            }
                            // Hours and pay are cut to whole units per payslip before adding: two
                            // slips of 7.5 hours give 14, not 15.
                            linea.Ore[i] += (int) Libreria.FunzioniNumeriche.ToDecimal(item.OreLavorate);
                            linea.Imponibile[i] += (int)Libreria.FunzioniNumeriche.ToDecimal(item.ImponibilprineVane);
                            break;
                        }
                    }
                }
            }
            return dati;
        }


        /// <summary>
        /// Carica i dati per la tabella Detrazioni
        /// </summary>
        internal ObservableCollection<DatiDetrazioni> CaricaDatiDetrazioni(int idazienda, int anno, int mese)
        {

            // With anno 2024 and mese 3 the payslip range is 202401 to 202402; with mese 1 it is
            // 202401 to 202400, which matches nothing, so only the current-month days below count.
            int mesedal = anno * 100 + 1;
            int meseal = (anno * 100) + (mese - 1);

            var obj = new ObservableCollection<DatiDetrazioni>();

            using (var ctx = new LibreriaDBContext())
            {


                //recupero i cedolini dal 01 dell'anno al mese-1
                var cedoliniMese = from Tced in ctx.cedolini
                                   where Tced.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                                   && (Tced.cedolinitipi.MeseCompetenza >= mesedal &&
                                   Tced.cedolinitipi.MeseCompetenza <= meseal)
                                   select new
                                   {
                                       Matricola = Tced.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione,
                                       Tced.GiorniDetrazioni,
                                       mese = Tced.cedolinitipi.MeseCompetenza % 100
                                   };


                // Each payslip adds its deduction days to the slot of its competence month:
                // MeseCompetenza 202402 gives mese 2 and index 1. Several slips in one month add
                // up.
                foreach (var item in cedoliniMese)
                {
                    var dati = obj.FirstOrDefault(x => x.Matricola == item.Matricola);

                    if (dati == null)
                    {
                        dati = new DatiDetrazioni()
                        {
                            Matricola = item.Matricola
                        };
                        obj.Add(dati);
                    }

                    int indgg = item.mese - 1;

                    dati.Giorni[indgg] += (int)((decimal?)item.GiorniDetrazioni).ToDecimal();

                    // February is capped at 28 after each addition, so two February slips of 20
                    // days give 28, not 40.
                    if (item.mese == 2 && dati.Giorni[indgg] > 28)
                        dati.Giorni[indgg] = 28;

                }




                // The current month is not read from payslips; its days come from the employment
                // dates of those in service during it.
                var dataInizioMese = new DateTime(anno, mese, 1);
                var dataFineMese = dataInizioMese.AddMonths(1).AddDays(-1);


                var rapporti = from Trapp in ctx.rapportilavoro
                               where Trapp.IdAzienda == idazienda && Trapp.DataAssunzione <= dataFineMese &&
                               (Trapp.DataLicenziamento == null || Trapp.DataLicenziamento >= dataInizioMese)
                               select new
                               {
                                   Matricola = Trapp.ProgressivoAssunzione,
                                   Trapp.DataAssunzione,
                                   Trapp.DataLicenziamento
                               };

                foreach (var item in rapporti)
                {
                    var dati = obj.FirstOrDefault(x => x.Matricola == item.Matricola);

                    if (dati == null)
                    {
                        dati = new DatiDetrazioni()
                        {
                            Matricola = item.Matricola
                        };
                        obj.Add(dati);
                    }

                    // Days run from the later of hire date and the first of the month to the
                    // earlier of dismissal date and month end, both ends included: hired 10 March
                    // 2024 and still employed gives 22 days; hired in February and dismissed 20
                    // March gives 20.
                    var d1 = dataInizioMese;
                    var d2 = dataFineMese;

                    if (item.DataAssunzione > d1 && item.DataAssunzione <= dataFineMese)
                        d1 = item.DataAssunzione;

                    if (item.DataLicenziamento != null && item.DataLicenziamento < dataFineMese)
                        d2 = item.DataLicenziamento.Value;

                    int indgg = mese - 1;

                    int gg = (d2.Subtract(d1).Days+1);

                    // February is capped at 28 here too, so a full February 2024 counts 28 rather
                    // than 29.
                    if (mese == 2 && gg > 28)
                        gg = 28;

                    // Adds rather than assigns, so two employments sharing a Matricola in the
                    // month sum their days.
                    dati.Giorni[indgg] += (int)((decimal?)gg).ToDecimal();



                }
            }
            return obj;
        }


        /// <summary>
        /// Builds holiday and leave balances per employee: accrued and taken amounts summed from
        /// payslips of January to mese - 1 of anno, plus previous-year residuals from the
        /// employment's annual data for anno. With mese 1 the payslip range is empty and only
        /// residuals are set.
        /// </summary>
        internal ObservableCollection<DatiFerieRol> CaricaDatiFerieRol(int idazienda, int anno, int mese)
        {

            int mesedal = anno * 100 + 1;
            int meseal = (anno * 100) + (mese - 1);

            var obj = new ObservableCollection<DatiFerieRol>();

            using (var ctx = new LibreriaDBContext())
            {


                //recupero i cedolini dal 01 dell'anno al mese-1
                var cedoliniMese = from Tced in ctx.cedolini
                                   where Tced.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                                   && (Tced.cedolinitipi.MeseCompetenza >= mesedal &&
                                   Tced.cedolinitipi.MeseCompetenza <= meseal)
                                   select new
                                   {
                                       Matricola = Tced.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione,
                                       Cedolino = Tced,
                                       mese = Tced.cedolinitipi.MeseCompetenza % 100
                                   };


                foreach (var item in cedoliniMese)
                {
                    //recupero la riga relativa al dipendente
                    var dati = obj.FirstOrDefault(x => x.Matricola == item.Matricola);

                    //se non ho nulla aggiungo i dati del dipendente
                    if (dati == null)
                    {
                        dati = new DatiFerieRol()
                        {
                            Matricola = item.Matricola
                        };
                        obj.Add(dati);
                    }

                    // Accrual comes from the holiday and leave coefficients, usage from the
                    // month's taken amounts; each payslip adds its own values.
                    dati.FerieMaturate += item.Cedolino.CoefficienteFerie.ToDecimal();
                    dati.RiposiMaturati += item.Cedolino.CoefficientePermessi.ToDecimal();

                    dati.FerieGodute += item.Cedolino.FerieMese.ToDecimal();
                    dati.RiposiGoduti += item.Cedolino.PermessiMese.ToDecimal();


                }


                var dataInizioMese = new DateTime(anno, mese, 1);
                var dataFineMese = dataInizioMese.AddMonths(1).AddDays(-1);


                var rapporti = from Trapp in ctx.rapportilavoro
                               where Trapp.IdAzienda == idazienda && Trapp.DataAssunzione <= dataFineMese &&
                               (Trapp.DataLicenziamento == null || Trapp.DataLicenziamento >= dataInizioMese)
                               select new
                               {
                                   Matricola = Trapp.ProgressivoAssunzione,
                                   DatiAnnuali = Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno)
                               };

                // Only employments in service during the chosen month get residuals; an employee
                // whose last payslip predates it keeps the summed amounts but no residuals.
                foreach (var item in rapporti)
                {

                    //recupero la riga relativa al dipendente
                    var dati = obj.FirstOrDefault(x => x.Matricola == item.Matricola);

                    //se non ho nulla aggiungo i dati del dipendente
                    if (dati == null)
                    {
                        dati = new DatiFerieRol()
                        {
                            Matricola = item.Matricola
                        };
                        obj.Add(dati);
                    }



                    // Residuals are assigned, not added, so with two employments sharing a
                    // Matricola the later one in query order wins.
                    if (item.DatiAnnuali != null)
                    {
                        dati.FerieAP = (item.DatiAnnuali.FerieResidue).ToDecimal();
                        dati.RiposiAP = (item.DatiAnnuali.PermessiResidui).ToDecimal();
                    }




                }
            }


            return obj;
        }




/// <summary>
/// Each method opens and disposes bridator own LibreriaDBContext, so no tracked entities outlive a call.
/// </summary>
    /// <summary>
    /// Carica i dati del biennio 
    /// </summary>
    internal ObservableCollection<DatiBiennio> CaricaDatiBiennio(int idazienda, int anno, int mese)
    {
        int mesedal = anno * 100 + 1;
        int meseal = anno * 100 + (mese - 1);
        ObservableCollection<DatiBiennio> datibiennio = new();
        using (LibreriaDBContext dbLibreria = new())
        {
            DateTime datainiziomese = new DateTime(anno, mese, 1);
            DateTime datafinemese = datainiziomese.AddMonths(1).AddDays(-1);
            // Takes the employees in service during the chosen month and copies the taxable
            // amounts of the two previous years from their annual data for anno. Amounts are
            // assigned, so with two employments sharing a Matricola the later one in query order
            // wins; an employee without annual data still gets a record with the amounts unset.
            var elencodati = (from Trapp in dbLibreria.rapportilavoro
                              where Trapp.IdAzienda == idazienda
                              && Trapp.DataAssunzione <= datafinemese && (Trapp.DataLicenziamento == null || Trapp.DataLicenziamento >= datainiziomese)
                              select new
                              {
                                  Matricola = Trapp.ProgressivoAssunzione,
                                  DatiAnnuali = Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno),
                              });

            foreach (var item in elencodati)
            {
                DatiBiennio datibiennio1 = datibiennio.FirstOrDefault(x => (x.Matricola == item.Matricola));
                if (datibiennio1 == null)
                {
                    datibiennio1 = new DatiBiennio() { Matricola = item.Matricola };
                    datibiennio.Add(datibiennio1);
                }
                if (item.DatiAnnuali != null)
                {
                    datibiennio1.Imponibile2Anni = ToDecimal(item.DatiAnnuali.Imponibile2AnniPrecedenti);
                    datibiennio1.Imponibile1Anni = ToDecimal(item.DatiAnnuali.ImponibileAnnoPrecedente);
                }
            }
        }
        return datibiennio;
    }


    /// <summary>
    /// Carica i dati di detrazioni e addizionali del mese 
    /// </summary>
    internal ObservableCollection<DatiAddizionali> CaricaDatiAddizionali(int idazienda, int anno, int mese)
    {
        int mesedal = anno * 100 + 1;
        int meseal = anno * 100 + (mese - 1);
        ObservableCollection<DatiAddizionali> dati = new();
        using (LibreriaDBContext dbLibreria = new())
        {
            // Reads every payslip footer of January to mese - 1 of anno. For each prior-year and
            // advance item a non-zero amount counts one instalment withheld and adds the amount:
            // three footers each with 40 of prior-year regional tax give AddRegRateTrattenute 3
            // and AddRegTrattenutaAP 120.
            var elencodati = (from Tpiede in dbLibreria.cedolinipiede
                              where
                              Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                              && Tpiede.cedolini.cedolinitipi.MeseCompetenza >= mesedal && Tpiede.cedolini.cedolinitipi.MeseCompetenza <= meseal
                              select new { Matricola = Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione, Cedolino = Tpiede.cedolini, Piede = Tpiede, mese = Tpiede.cedolini.cedolinitipi.MeseCompetenza % 100 });

            foreach (var item in elencodati)
            {
                DatiAddizionali DatiAdd1 = dati.FirstOrDefault(x => (x.Matricola == item.Matricola));
                if (DatiAdd1 == null)
                {
                    DatiAdd1 = new DatiAddizionali() { Matricola = item.Matricola };
                    dati.Add(DatiAdd1);
                }
                if (!item.Piede.ImpostaRegionaleAnnoPrecedente.IsNullOrZero())
                {
                    DatiAdd1.AddRegRateTrattenute++;
                    DatiAdd1.AddRegTrattenutaAP += ToDecimal(item.Piede.ImpostaRegionaleAnnoPrecedente);
                }

                if (!item.Piede.ImpostaComunaleAnnoPrecedente.IsNullOrZero())
                {
                    DatiAdd1.AddComRateTrattenute++;
                    DatiAdd1.AddComTrattenutaAP += ToDecimal(item.Piede.ImpostaComunaleAnnoPrecedente);
                }
                if (!item.Piede.ImpostaComunaleAcconto.IsNullOrZero())
                {
                    DatiAdd1.AddAccComRateTrattenute++;
                    DatiAdd1.AddAccComTrattenuta += ToDecimal(item.Piede.ImpostaComunaleAcconto);
                }
                // Current-year due and withheld amounts are only summed, with no instalment count.
                if (!item.Piede.ImpostaRegionaleDovuta.IsNullOrZero()) DatiAdd1.AddRegDovutaAC += ToDecimal(item.Piede.ImpostaRegionaleDovuta);
                if (!item.Piede.ImpostaComunaleDovuta.IsNullOrZero()) DatiAdd1.AddComDovutaAC += ToDecimal(item.Piede.ImpostaComunaleDovuta);
                if (!item.Piede.ImpostaRegionale.IsNullOrZero()) DatiAdd1.AddRegTrattenutaAC += ToDecimal(item.Piede.ImpostaRegionale);
                if (!item.Piede.ImpostaComunale.IsNullOrZero()) DatiAdd1.AddComTrattenutaAC += ToDecimal(item.Piede.ImpostaComunale);
            }

            DateTime datainiziomese = new DateTime(anno, mese, 1);
            DateTime datafinemese = datainiziomese.AddMonths(1).AddDays(-1);

            // Amounts due and their instalment numbers come from the annual data of employees in
            // service during the month and are assigned, so they overwrite rather than add; an
            // employee with payslips but no such employment keeps only the withheld totals.
            var datiAnnuali = (from Trapp in dbLibreria.rapportilavoro
                               where Trapp.IdAzienda == idazienda
                               && Trapp.DataAssunzione <= datafinemese && (Trapp.DataLicenziamento == null || Trapp.DataLicenziamento >= datainiziomese)
                               select new
                               {
                                   Matricola = Trapp.ProgressivoAssunzione,
                                   DatiAnnuali = Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno),
                               });

            foreach (var item in datiAnnuali)
            {
                DatiAddizionali DatiAdd1 = dati.FirstOrDefault(x => (x.Matricola == item.Matricola));
                if (DatiAdd1 == null)
                {
                    DatiAdd1 = new DatiAddizionali() { Matricola = item.Matricola };
                    dati.Add(DatiAdd1);
                }
                if (item.DatiAnnuali != null)
                {
                    DatiAdd1.AddRegDovutaAP = item.DatiAnnuali.AddizionaleRegionaleAnnoPrecedente.ToDecimal();
                    DatiAdd1.AddRegRateDovute = item.DatiAnnuali.RateAddizionaleRegionaleAnnoPrecedente.ToInt();
                    DatiAdd1.AddComDovutaAP = item.DatiAnnuali.AddizionaleComunaleAnnoPrecedente.ToDecimal();
                    DatiAdd1.AddComRateDovute = item.DatiAnnuali.RateAddizionaleComunaleAnnoPrecedente.ToInt();
                    DatiAdd1.AddAccComDovuta = item.DatiAnnuali.AccontoAddizionaleComunale.ToDecimal();
                    DatiAdd1.AddAccComRateDovute = item.DatiAnnuali.RateAccontoAddizionaleComunale.ToInt();
                }
            }
        }
        return dati;
    }


    /// <summary>
    /// Returns the INAIL rate of a position for a year, or 0 when no row exists for that year.
    /// </summary>
    internal decimal PrendiTasso(int idposizione, int anno)
    {
        decimal tasso = new decimal();
        using (LibreriaDBContext dbLibreria = new())
        {
            aziendeinailposizionianno aziendeinailposizionianno = dbLibreria.aziendeinailposizionianno.FirstOrDefault(x => x.IdInailPosizioni == idposizione && x.Anno == anno);
            if (aziendeinailposizionianno != null)
                tasso = aziendeinailposizionianno.Tasso.ToDecimal();
        }
        return tasso;
    }

    /// <summary>
    /// Copies holiday and leave accrual types from the company's employment with the highest Id
    /// that has a holiday type. With none, both ref arguments keep the caller's values; the leave
    /// type comes from the same row even when it is null.
    /// </summary>
    internal void GetTipiFeriePermessi(int idazienda, ref string tipoferie, ref string tipopermessi)
    {
        using (LibreriaDBContext dbLibreria = new())
        {
            rapportilavoro? rapportilavoro = (dbLibreria.rapportilavoro.OrderByDescending(x => x.Id)).FirstOrDefault(x => (x.IdAzienda == idazienda && x.TipoMaturazioneFerie != null));
            if (rapportilavoro != null)
            {
                tipoferie = rapportilavoro.TipoMaturazioneFerie;
                tipopermessi = rapportilavoro.TipoMaturazionePermessi;
            }
        }
    }


    /// <summary>
    /// Reads GiornoPatrono from the first company site where it is set and non-zero, stored as day
    /// * 100 + month: 2906 gives day 29 and month 6. Without such a site both outputs stay 0. No
    /// order is applied, so with several sites the database decides which is read.
    /// </summary>
    internal void GetGiornoPatrono(int idazienda, out int giornopatrono, out int mesepatrono)
    {
        giornopatrono = 0;
        mesepatrono = 0;
        using (LibreriaDBContext dbLibreria = new())
        {
            var rapportilavoro = dbLibreria.aziendesedi.FirstOrDefault(x =>
            x.IdAziende == idazienda &&
            x.GiornoPatrono != null &&
            x.GiornoPatrono != 0);
            if (rapportilavoro != null)
            {
                giornopatrono = rapportilavoro.GiornoPatrono.Value / 100;
                mesepatrono = rapportilavoro.GiornoPatrono.Value % 100;
            }
        }
    }

    /// <summary>
    /// Joins the company's INAIL number and its control code, each passed through
    /// FunzioniStringhe.PadLeft with '0' and widths 9 and 2, in that order. A null or zero number
    /// returns an empty string.
    /// </summary>
    internal string LeggiCodiceDittaInail(int idazienda)
    {
        string CodiceDittaInail = string.Empty;
        using (LibreriaDBContext dbLibreria = new LibreriaDBContext())
        {
            aziende azienda = dbLibreria.aziende.FirstOrDefault(x => x.Id == idazienda);
            if (!azienda.InailNumero.IsNullOrZero())
            {
                CodiceDittaInail =
                FunzioniStringhe.PadLeft(azienda.InailNumero.ToString(), 9, '0') +
                FunzioniStringhe.PadLeft(azienda.InailControCodice.ToString(), 2, '0');
            }
        }
        return CodiceDittaInail;
    }

    /// <summary>
    /// Returns eight slots: 1 to 7 hold up to seven 27-character IBANs of the company's anagrafica
    /// in the order the query returns them, and 0 holds the default account's IBAN, or else the one
    /// in slot 1. Unfilled slots stay null, so without such accounts all eight are null. First
    /// throws if the company id does not exist.
    /// </summary>
    internal string[] CaricaBanche(int idazienda)
    {
        string[] v = new string[8];
        int i = 1;
        using (LibreriaDBContext db = new())
        {
            aziende azienda = db.aziende
                .First(x => x.Id == idazienda);

            var elenco = db.conticorrenti
                .Where(x => x.IdAnagrafica == azienda.IdAnagrafica && x.Iban != null && x.Iban.Length == 27);
            foreach (var item in elenco)
            {
                v[i] = item.Iban;
                i++;
                if (i > 7)
                    break;
            }

            // The default account is searched among all qualifying accounts, so it can be one
            // beyond the seven listed.
            conticorrenti conto = elenco.FirstOrDefault(x => x.swPredefinito == true);
            if (conto != null)
                v[0] = conto.Iban;
            else
                if (!string.IsNullOrEmpty(v[1]))
                v[0] = v[1];
        }
        return v;
    }



        /// <summary>
        /// Builds pay elements per employee from the variant in force at the end of the month
        /// starting at datarif. Each distinct pay item gives its latest value with Decorrenza up to
        /// that date: the item named in dgpaghe.ElementoScatti goes to slot 5, codes containing
        /// "SUP" or "PERS" to slot 8, "PREMIO" or "PROD" to slot 12, and any other item to the next
        /// of slots 14 to 19; items beyond the sixth such one are dropped.
        /// </summary>
        internal ObservableCollection<ElementiPaga> CaricaElementiPaga(int idazienda, DateTime datarif)
        {
            DateTime datafinemese = datarif.AddMonths(1).AddDays(-1);

            ObservableCollection<ElementiPaga> elementipaga = new ObservableCollection<ElementiPaga>();

            ElementiPaga ep;
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // First throws if the dgpaghe table is empty; bridator ElementoScatti picks the
                // seniority item.
                dgpaghe paghe = dbContext.dgpaghe.First();

                // Pay values are filtered at the same cut-off as the variant, so values starting
                // after month end are ignored.
                var retribuzioni = dbContext.rapportilavoro.Where(Trapp => Trapp.IdAzienda == idazienda).Select(Trapp => new { matricola = Trapp.ProgressivoAssunzione, varianti = Trapp.rapportilavorovarianti.Select(Tvar => new { variante = Tvar, contratto = Tvar.contratti, tipopaghe = Tvar.aziendeattivita.TipoPaghe, valoripaga = Tvar.valoripaga.Where(x => x.Decorrenza <= datafinemese).Select(Tval => new { valorepaga = Tval, elementoretributivo = Tval.elementiretributivi }) }) });
                foreach (var riferimenti in retribuzioni)
                {
                    var retribuzione = riferimenti.varianti.Where(x => x.variante.Decorrenza <= datafinemese).OrderByDescending(o => o.variante.Decorrenza).FirstOrDefault();
                    if (retribuzione != null)
                    {

                        // numpos starts at 13 and is increased before each use, so the first other
                        // item lands in slot 14.
                        int numpos = 13;
                        ep = new ElementiPaga();
                        ep.Matricola = riferimenti.matricola;

                        var elencovalori = retribuzione.valoripaga.Select(x=> x.elementoretributivo).DistinctBy(y=> y.Id);
                        foreach( var element in elencovalori)
                        {
                            // For each pay item, only bridator latest value in force at month end
                            // counts.
                            var campo = retribuzione.valoripaga.Where(x => x.elementoretributivo.Id == element.Id).OrderByDescending(o => o.valorepaga.Decorrenza).FirstOrDefault();
                            // Variants paid by the hour ("O") with a DivisoreOrario export the
                            // value divided by it and rounded to five decimals: 1730 over 173
                            // gives 10.00000. This changes the loaded entity in memory only; the
                            // method never calls SaveChanges.
                            if (retribuzione.variante.TipoRetribuzione == "O" && retribuzione.contratto != null) if(retribuzione.contratto.DivisoreOrario!=null) campo.valorepaga.Valore = FunzioniNumeriche.Arrotonda(campo.valorepaga.Valore / retribuzione.contratto.DivisoreOrario.Value, 5);

                            if (campo != null)
                            {
                                // ToUpper makes the code tests case-insensitive. A later item of
                                // the same kind overwrites slots 5, 8 and 12, so with two "SUP"
                                // items only the last processed counts.
                                if (campo.elementoretributivo.Id == paghe.ElementoScatti) ep.Valori[5] = campo.valorepaga.Valore;
                                else if (campo.elementoretributivo.Codice.ToUpper().Contains("SUP") || campo.elementoretributivo.Codice.ToUpper().Contains("PERS")) ep.Valori[8] = campo.valorepaga.Valore;
                                else if (campo.elementoretributivo.Codice.ToUpper().Contains("PREMIO") || campo.elementoretributivo.Codice.ToUpper().Contains("PROD")) ep.Valori[12] = campo.valorepaga.Valore;
                                else
                                {
                                    numpos += 1;
                                    if(numpos<= 19) ep.Valori[numpos] = campo.valorepaga.Valore;
                                }
                            }
                        }
                        // Next seniority date and count come from the chosen variant.
                        ep.DataScatti = retribuzione.variante.DataProssimoScatto;
                        ep.NumeroScatti = retribuzione.variante.NumeroScattiMaturati;
                        elementipaga.Add(ep);
                    }
                }
            }

            return elementipaga;
        }
        /// <summary>
        /// Totals per employee for January to mese - 1 of anno: taxes, deductions, arrears,
        /// bonuses, notice pay and IVS from payslip footers in Id order, then employee
        /// contributions and taxable base from "I" type ente rows of the same payslips. An employee
        /// with only ente rows still gets a record.
        /// </summary>
        internal ObservableCollection<StoricoCedolini> CaricaStoricoCedolini(int idazienda, int anno, int mese)
        {
            // Carico i cedolini
            int mesedal = (anno * 100) + 01;
            int meseal = (anno * 100) + (mese - 1);

            ObservableCollection<StoricoCedolini> resultList = new ObservableCollection<StoricoCedolini>();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                //----------------------------------------------
                //RESTITUISCO I IMPONIBILI E DETRAZIONI -PER APP 
                var pie = db.cedolinipiede.Where(Tpiede => Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                                                        && Tpiede.cedolini.cedolinitipi.MeseCompetenza >= mesedal &&  Tpiede.cedolini.cedolinitipi.MeseCompetenza <= meseal).OrderBy(Tpiede => Tpiede.Id)                                 
                                        .Select(i => new {
                                            Matricola = i.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione,
                                            Cedolino = i.cedolini,                                            
                                            Piede = i,
                                            mese = (i.cedolini.cedolinitipi.MeseCompetenza % 100)
                                        })
                                        .ToList();
                using (var tobjmatricola = pie.GetEnumerator())
                {
                    while (tobjmatricola.MoveNext())
                    {
                        var item = tobjmatricola.Current;
                        var dc = resultList.FirstOrDefault(t => t.Matricola == item.Matricola);
                        if (dc == null)
                        {
                            dc = new StoricoCedolini
                            {
                                Matricola = item.Matricola
                            };
                            resultList.Add(dc);
                        }
                        dc.ImponibileFiscale += item.Piede.ImponibileFiscale.ToDecimal();
                        // The TFR base on the next line multiplies company plus fund accrual by
                        // 13.5 and rounds to two decimals: accruals of 100 and 50 give 2025.00.
                        dc.ImpostaPagata += item.Piede.RitenuteFiscali.ToDecimal();
                        //Calcolo ImponibileTFR
                        dc.ImponibileTFR += FunzioniNumeriche.Arrotonda((item.Piede.AccantonamentoTfrAzienda.ToDecimal() + item.Piede.AccantonamentoTfrFondo.ToDecimal()) * 13.5M , 2);                                          

                        //Se ImponibileFiscaleAnno è 0 (solo conguaglio)
                        if (!item.Piede.ImponibileFiscaleAnno.IsNullOrZero()) 
                        {
                             // When the slip carries a yearly taxable amount, bridator yearly gross tax
                             // and deductions replace the running totals, so the last such slip in
                             // Id order wins; reordering the query changes the result.
                             dc.ImpostaLorda = item.Piede.ImpostaLordaAnno.ToDecimal(); 
                             dc.TotaleDetrazioni = item.Piede.DetrazionePersonale.ToDecimal();
                             dc.TotaleDetrazioni += item.Piede.DetrazioneConiuge.ToDecimal();
                             dc.TotaleDetrazioni += item.Piede.DetrazioneFigli.ToDecimal();
                             dc.TotaleDetrazioni += item.Piede.DetrazioneAltre.ToDecimal();

                             dc.DetrazioneDipendente = item.Piede.DetrazionePersonale.ToDecimal();
                             dc.DetrazioneConiuge = item.Piede.DetrazioneConiuge.ToDecimal();
                             dc.DetrazioneFigli = item.Piede.DetrazioneFigli.ToDecimal();
                             dc.DetrazioneAltre = item.Piede.DetrazioneAltre.ToDecimal();
                        }
                        else
                        {
                            // Slips without a yearly taxable amount add their monthly gross tax
                            // and deductions to the running totals.
                            dc.ImpostaLorda += item.Piede.ImpostaLorda.ToDecimal();
                            dc.TotaleDetrazioni += item.Piede.DetrazionePersonale.ToDecimal();
                            dc.TotaleDetrazioni += item.Piede.DetrazioneConiuge.ToDecimal();
                            dc.TotaleDetrazioni += item.Piede.DetrazioneFigli.ToDecimal();
                            dc.TotaleDetrazioni += item.Piede.DetrazioneAltre.ToDecimal();

                            dc.DetrazioneDipendente += item.Piede.DetrazionePersonale.ToDecimal();
                            dc.DetrazioneConiuge += item.Piede.DetrazioneConiuge.ToDecimal();
                            dc.DetrazioneFigli += item.Piede.DetrazioneFigli.ToDecimal();
                            dc.DetrazioneAltre += item.Piede.DetrazioneAltre.ToDecimal();
                        }

                        //Arretrati e Premi
                        dc.ImponibileArretrati += item.Piede.ImponibileArretrati.ToDecimal();
                        dc.ImpostaArretrati += item.Piede.RitenuteArretrati.ToDecimal();

                        dc.ImponibilePremi += item.Piede.ImponibilePremi.ToDecimal();
                        dc.ImpostaPremi += item.Piede.RitenutePremi.ToDecimal();

                        //Calcolo Preavviso
                        dc.Preavviso += item.Piede.ContributiPreavviso.ToDecimal() + item.Piede.ImponibilePreavviso.ToDecimal();
                        // Preavviso, on the line above, already includes the notice contributions,
                        // which are also kept apart here.
                        dc.ContributiPreavviso += item.Piede.ContributiPreavviso.ToDecimal();

                        //IVSAggiuntivo
                        dc.IVSAggiuntivo += item.Piede.RitenuteIvsAggiuntivo.ToDecimal();

                    }  

                } //Fine Tobj piede
                                
                //RESTITUISCO I CONTRIBUTI - PER APP
                var ente = db.cedolinienti.Where(Tente => Tente.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                                                            && Tente.Tipo == "I" 
                                                            && Tente.cedolini.cedolinitipi.MeseCompetenza >= mesedal &&  Tente.cedolini.cedolinitipi.MeseCompetenza <= meseal)
                                 .Select(i => new
                                 {
                                     Matricola = i.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione,
                                     mese = (i.cedolini.cedolinitipi.MeseCompetenza % 100),
                                     cedolinienti = i
                                 })
                                 .ToList();

                // Ente rows are fetched on their own and matched by Matricola, creating a record
                // for an employee with no footer in the period.
                using (var tobjmatricola = ente.GetEnumerator())
                {
                    while (tobjmatricola.MoveNext())
                    {
                        var item = tobjmatricola.Current;
                        var dc = resultList.FirstOrDefault(t => t.Matricola == item.Matricola);
                        if (dc == null)
                        {
                            dc = new StoricoCedolini
                            {
                                Matricola = item.Matricola                                
                            };
                            resultList.Add(dc);
                        }

                        // Only contribution fields 1 to 3 and Imponibile1 are read from each ente
                        // row.
                        dc.ContributiDipendente += item.cedolinienti.ContributoDipendente1.ToDecimal();
                        dc.ContributiDipendente += item.cedolinienti.ContributoDipendente2.ToDecimal();
                        dc.ContributiDipendente += item.cedolinienti.ContributoDipendente3.ToDecimal();
                        dc.Imponibile += item.cedolinienti.Imponibile1.ToDecimal();
                        
                    }

                } //Fine Tobj ente

            }
            return resultList;
        }

        /// <summary>
        /// A second pass over the same footers, January to mese - 1 in Id order, totalling the
        /// supplementary treatment and the fiscal bonus per employee.
        /// </summary>
        internal ObservableCollection<StoricoCedolini> CaricaStoricoCedolini2(int idazienda, int anno, int mese)
        { //Esportazione 2
            // valueSegno turns a negative amount positive: -50 on a footer adds 50 to
            // TrattamentoIntegrativoRecuperato.
            decimal valueSegno = -1;

            // Carico i cedolini
            int mesedal = (anno * 100) + 01;
            int meseal = (anno * 100) + (mese - 1);                              

            ObservableCollection<StoricoCedolini> resultList = new ObservableCollection<StoricoCedolini>();
            
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                //DAL 2022 Bonus 200 Euro DL 3/2020 convertito in L 21/2020  OVVERO - BonusDL32020
                var pie = db.cedolinipiede.Where(Tpiede => Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda && Tpiede.cedolini.cedolinitipi.MeseCompetenza >= mesedal && Tpiede.cedolini.cedolinitipi.MeseCompetenza <= meseal).OrderBy(Tpiede => Tpiede.Id)
                        .Select(i => new
                        {                            
                            Matricola = i.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione,
                            Cedolino = i.cedolini,
                            Piede = i,
                            mese = (i.cedolini.cedolinitipi.MeseCompetenza % 100)
                        })
                        .ToList();
                
                using (var tobjmatricola = pie.GetEnumerator())
                {
                    while (tobjmatricola.MoveNext())
                    {
                        var item = tobjmatricola.Current;
                        var dc = resultList.FirstOrDefault(t => t.Matricola == item.Matricola);
                        if (dc == null)
                        {
                            dc = new StoricoCedolini
                            {
                                Matricola = item.Matricola
                            };
                            resultList.Add(dc);
                        }                        

                        //DAL 2022 Bonus 200 Euro DL 3/2020 convertito in L 21/2020  OVVERO - BonusDL32020
                        if (item.Piede.BonusDL32020 is not null && item.Piede.BonusDL32020 < 0)
                        { //Se il segno della riga di Piede è - (conguaglio) va sulla TAG trattamentoIntegrativoRecuperato
                            dc.TrattamentoIntegrativoRecuperato += (item.Piede.BonusDL32020 * valueSegno).ToDecimal();
                        }
                        else 
                        {
                            // Non-negative amounts, and footers where the field is null, go to
                            // TrattamentoIntegrativo.
                            dc.TrattamentoIntegrativo += item.Piede.BonusDL32020.ToDecimal();
                        }
                        
                        //DAL 2022 Bonus 200 Euro DL 3/2020 convertito in L 21/2020  OVVERO - BonusDL32020
                        dc.TrattamentoIntegrativoDaRecuperareRate += item.Piede.BonusDL32020Dovuto.ToDecimal();

                        //DAL 2022 Bonus 200 Euro DL 3/2020 convertito in L 21/2020  OVVERO - BonusDL32020
                        dc.TrattamentoIntegrativoRecuperatoRate += item.Piede.BonusDL32020AnnoPrecedente.ToDecimal();
                        
                        //DAL 2022 Bonus 200 Euro DL 3/2020 convertito in L 21/2020  OVVERO - BonusDL32020
                        dc.BonusFiscale += item.Piede.BonusFiscale.ToDecimal();
                    }

                } //Fine Tobj dic

            }
            return resultList;
        }
                   
        /// <summary>
        /// Returns each union reached through the sindacato profile of at least one employment of
        /// the company, once per union Id, in order of first appearance.
        /// </summary>
        internal ObservableCollection<sindacati> CaricaSindacati(int idazienda)
        {
            ObservableCollection<sindacati> resultList = new ObservableCollection<sindacati>();
        // sindicati
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var sindicati = db.rapportilavoro.Where(Trapp => Trapp.IdAzienda == idazienda && Trapp.IdProfiloSindacato != null)
                        .Select(x => new
                        {
                            sindacato = x.sindacatiprofili.sindacati
                        })
                        .ToList();

                using (var tobjsindacati = sindicati.GetEnumerator())
                {
                    while (tobjsindacati.MoveNext())
                    {

                        var item = tobjsindacati.Current;
                        // Duplicates are found by Id, since several employments can share a
                        // profile or a union.
                        var dc = resultList.FirstOrDefault(t => t.Id == item.sindacato.Id);
                        if (dc == null)
                            resultList.Add(item.sindacato);
                    }
                }
            }
            return resultList;
        }
    /// <summary>
    /// Sums the tax-assistance amounts from payslip footers for each employee (Matricola). The two
    /// methods share the period and grouping rules but cover different footer fields.
    /// </summary>
        /// <summary>Restituisce l'irpef e detrazioni dell'anno/mese selezionato</summary>
        internal ObservableCollection<Model.StoricoAssistenza> CaricaStoricoAssistenzaIrpef(int idazienda, int anno, int mese)
        {
            // The range starts in June: anno 2024 and mese 9 cover 202406 to 202408, and mese 6 or
            // earlier gives an empty range.
            int mesedal = (anno * 100) + 6;
            int meseal = (anno * 100) + (mese - 1);
            ObservableCollection<Model.StoricoAssistenza> result = new ObservableCollection<Model.StoricoAssistenza>();
            using (Libreria.DataContext.LibreriaDBContext dc = new Libreria.DataContext.LibreriaDBContext())
            {
                var tut = from Tpiede in dc.cedolinipiede
                          where
                              Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda &&
                              (Tpiede.cedolini.cedolinitipi.MeseCompetenza >= mesedal && Tpiede.cedolini.cedolinitipi.MeseCompetenza <= meseal)
                          orderby Tpiede.Id
                          select new { Matricola = Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione, Cedolino = Tpiede.cedolini, Tpiede, mese = (Tpiede.cedolini.cedolinitipi.MeseCompetenza % 100) };
                foreach (var item in tut)
                {
                    // A footer counts only when at least one of the nine fields is non-zero;
                    // employees whose footers are all zero or null get no record.
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFCreditoIrpef) ||
                            !Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFCreditoIrpefConiuge) ||
                            !Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFInteressi) ||
                            !Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFIrpef) ||
                            !Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFIrpefConiuge) ||
                            !Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFIrpefAcconto1) ||
                            !Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFIrpefAcconto1Coniuge) ||
                            !Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFIrpefAcconto2) ||
                            !Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFIrpefAcconto2Coniuge)
                       )
                    {
                        Model.StoricoAssistenza ss = result.FirstOrDefault(p => p.Matricola == item.Matricola);
                        if (ss == null)
                        {
                            ss = new Model.StoricoAssistenza { Matricola = item.Matricola };
                            result.Add(ss);
                        }
                        ss.AFCreditoIrpef += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFCreditoIrpef);
                        ss.AFCreditoIrpefConiuge += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFCreditoIrpefConiuge);
                        ss.AFInteressi += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFInteressi);
                        ss.AFIrpef += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFIrpef);
                        ss.AFIrpefConiuge += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFIrpefConiuge);
                        ss.AFIrpefAcconto1 += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFIrpefAcconto1);
                        ss.AFIrpefAcconto1Coniuge += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFIrpefAcconto1Coniuge);
                        ss.AFIrpefAcconto2 += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFIrpefAcconto2);
                        ss.AFIrpefAcconto2Coniuge += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFIrpefAcconto2Coniuge);
                    }
                }
            }
            return result;
        }
        internal ObservableCollection<Model.StoricoAssistenza> CaricaStoricoAssistenzaTS(int idazienda, int anno, int mese)
        {
            // Same June-to-previous-month range as the IRPEF loader above.
            int mesedal = (anno * 100) + 6;
            int meseal = (anno * 100) + (mese - 1);
            ObservableCollection<Model.StoricoAssistenza> result = new ObservableCollection<Model.StoricoAssistenza>();
            using (Libreria.DataContext.LibreriaDBContext dc = new Libreria.DataContext.LibreriaDBContext())
            {
                var tut = from Tpiede in dc.cedolinipiede
                          where
                          Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda &&
                              (Tpiede.cedolini.cedolinitipi.MeseCompetenza >= mesedal && Tpiede.cedolini.cedolinitipi.MeseCompetenza <= meseal)
                          orderby Tpiede.Id
                          select new { Matricola = Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione, Cedolino = Tpiede.cedolini, Tpiede, mese = (Tpiede.cedolini.cedolinitipi.MeseCompetenza % 100) };
                foreach (var item in tut)
                {
                    // A record is created only from footers with a non-zero separate-taxation
                    // amount for the employee or the spouse.
                    if (
                            !Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFTassazioneSeparata) ||
                            !Libreria.FunzioniNumeriche.IsNullOrZero(item.Tpiede.AFTassazioneSeparataConiuge)
                        )
                    {
                        Model.StoricoAssistenza ss = result.FirstOrDefault(p => p.Matricola == item.Matricola);
                        if (ss == null)
                        {
                            ss = new Model.StoricoAssistenza { Matricola = item.Matricola };
                            result.Add(ss);
                        }
                        ss.AFTassazioneSeparata += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFTassazioneSeparata);
                        ss.AFTassazioneSeparataConiuge += Libreria.FunzioniNumeriche.ToDecimal(item.Tpiede.AFTassazioneSeparataConiuge);
                    }
                }
            }
            return result;
        }
    
        /// <summary>
        /// Totals regional-surtax assistance amounts per employee for June to mese - 1 of anno and
        /// attaches region codes from the employee's rapportilavoro730 row for anno, matched
        /// through IdAnagrafica.
        /// </summary>
        internal ObservableCollection<Model.StoricoAssistenza> CaricaStoricoAssistenzaAddReg(int idazienda, int anno, int mese)
        {
            // The anonymous object only groups the values the query uses.
            var pe = new
            {
                idazienda = idazienda,
                anno=anno,
                mesedal=anno * 100 + 6,
                meseal=anno*100+ (mese- 1)
            };

            ObservableCollection<Model.StoricoAssistenza> lista = new ObservableCollection<Model.StoricoAssistenza>();

            using (Libreria.DataContext.LibreriaDBContext zenrelorOC = new Libreria.DataContext.LibreriaDBContext())
            {
                var dati = from Tpiede in zenrelorOC.cedolinipiede
                           where Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == pe.idazienda &&
                              (Tpiede.cedolini.cedolinitipi.MeseCompetenza >= pe.mesedal) &&
                              (Tpiede.cedolini.cedolinitipi.MeseCompetenza <= pe.meseal)
                           orderby Tpiede.Id
                           select new
                           {
                               Matricola = Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione,
                               Cedolino = Tpiede.cedolini,
                               Piede= Tpiede,
                               DatiAssistenza = zenrelorOC.rapportilavoro730.FirstOrDefault(x=>x.IdAnagrafica == Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAnagrafica &&                   
                                x.Anno==pe.anno),
                               mese = (Tpiede.cedolini.cedolinitipi.MeseCompetenza % 100)
                           };

                foreach (var item in dati)
                {

                    if (!item.Piede.AFCreditoIrpefRegionale.IsNullOrZero() || !item.Piede.AFIrpefRegionale.IsNullOrZero() ||
                        !item.Piede.AFCreditoIrpefRegionaleConiuge.IsNullOrZero() || !item.Piede.AFIrpefRegionaleConiuge.IsNullOrZero() )
                    {

                        var voce = lista.FirstOrDefault(p => p.Matricola == item.Matricola);
                        if (voce == null)
                        {
                            voce = new Model.StoricoAssistenza() { Matricola = item.Matricola };
                            lista.Add(voce);
                        }

                        voce.AFCreditoIrpefRegionale += item.Piede.AFCreditoIrpefRegionale.ToDecimal();
                        voce.AFIrpefRegionale += item.Piede.AFIrpefRegionale.ToDecimal();
                        voce.AFCreditoIrpefRegionaleConiuge += item.Piede.AFCreditoIrpefRegionaleConiuge.ToDecimal();
                        voce.AFIrpefRegionaleConiuge += item.Piede.AFIrpefRegionaleConiuge.ToDecimal();

                        // Codes are set in this order, so when a refund and a withholding are both
                        // non-zero on one footer the withholding code wins, and a later footer can
                        // replace an earlier code. Without a 730 row the codes stay unset.
                        if(!item.Piede.AFCreditoIrpefRegionale.IsNullOrZero() && item.DatiAssistenza != null)
                            voce.CodiceRegione=item.DatiAssistenza.CodAddizRegionaleDaRimborsare.ToString();
                        if (!item.Piede.AFIrpefRegionale.IsNullOrZero() && item.DatiAssistenza != null)
                            voce.CodiceRegione = item.DatiAssistenza.CodAddizRegionaleDaTrattenere.ToString();
                        if (!item.Piede.AFCreditoIrpefRegionaleConiuge.IsNullOrZero() && item.DatiAssistenza != null)
                            voce.CodiceRegioneConiuge = item.DatiAssistenza.CodAddizRegionaleDaRimborsareConiuge.ToString();  
                        if (!item.Piede.AFIrpefRegionaleConiuge.IsNullOrZero() && item.DatiAssistenza != null)
                            voce.CodiceRegioneConiuge = item.DatiAssistenza.CodAddizRegionaleDaTrattenereConiuge.ToString();

                    }

                }


            }

            return lista;

        }


        /// <summary>
        /// Same shape for the municipal surtax: amounts summed per employee for June to mese - 1,
        /// with the municipality code from the 730 row and its region from PrendiCodiceRegione.
        /// </summary>
        internal ObservableCollection<ecp.StoricoAssistenza> CaricaStoricoAssistenzaAddCom(int idazienda, int anno, int mese)
        {
            var mesedal = anno * 100 + 6;
            var meseal = anno * 100 + Convert.ToInt32(mese - 1);

            var myCol = new ObservableCollection<ecp.StoricoAssistenza>();

            using (var DNROC = new mydb.LibreriaDBContext())
            {
                var temp = from Tpiede in DNROC.cedolinipiede
                           where Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                              && Tpiede.cedolini.cedolinitipi.MeseCompetenza >= mesedal
                              && Tpiede.cedolini.cedolinitipi.MeseCompetenza <= meseal
                           orderby Tpiede.Id
                           select new
                           {
                               Matricola = Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione,
                               Cedolino = Tpiede.cedolini,
                               Piede = Tpiede,
                               DatiAssistenza = DNROC.rapportilavoro730.Where(x=> x.IdAnagrafica == Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAnagrafica  && x.Anno == anno).FirstOrDefault(),
                               mese = Tpiede.cedolini.cedolinitipi.MeseCompetenza % 100
                           };

                foreach (var item in temp)
                {
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Piede.AFCreditoIrpefComunale) ||
                        !Libreria.FunzioniNumeriche.IsNullOrZero(item.Piede.AFIrpefComunale) ||
                        !Libreria.FunzioniNumeriche.IsNullOrZero(item.Piede.AFCreditoIrpefComunaleConiuge) ||
                        !Libreria.FunzioniNumeriche.IsNullOrZero(item.Piede.AFIrpefComunaleConiuge))
                    {
                        var monthcol = myCol.FirstOrDefault(x => x.Matricola == item.Matricola);
                        if (monthcol == null)
                        {
                            monthcol = new ecp.StoricoAssistenza() { Matricola = item.Matricola };
                            myCol.Add(monthcol);
                        }

                        monthcol.AFCreditoIrpefComunale += Libreria.FunzioniNumeriche.ToDecimal(item.Piede.AFCreditoIrpefComunale);
                        monthcol.AFIrpefComunale += Libreria.FunzioniNumeriche.ToDecimal(item.Piede.AFIrpefComunale);

                        monthcol.AFCreditoIrpefComunaleConiuge += Libreria.FunzioniNumeriche.ToDecimal(item.Piede.AFCreditoIrpefComunaleConiuge);
                        monthcol.AFIrpefComunaleConiuge += Libreria.FunzioniNumeriche.ToDecimal(item.Piede.AFIrpefComunaleConiuge);

                        // As for the regional codes, the withholding code is set after the refund
                        // code and wins when both apply; each PrendiCodiceRegione call opens its
                        // own context.
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Piede.AFCreditoIrpefComunale) && item.DatiAssistenza != null)
                        {
                            monthcol.CodiceComune = item.DatiAssistenza.CodAddizComunaleDaRimborsare.ToString();
                            monthcol.CodiceRegione = PrendiCodiceRegione(monthcol.CodiceComune);
                        }

                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Piede.AFIrpefComunale) && item.DatiAssistenza != null)
                        {
                            monthcol.CodiceComune = item.DatiAssistenza.CodAddizComunaleDaTrattenere.ToString();
                            monthcol.CodiceRegione = PrendiCodiceRegione(monthcol.CodiceComune);
                        }

                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Piede.AFCreditoIrpefComunaleConiuge) && item.DatiAssistenza != null)
                        {
                            monthcol.CodiceComuneConiuge = item.DatiAssistenza.CodAddizComunaleDaRimborsareConiuge.ToString();
                            monthcol.CodiceRegioneConiuge = PrendiCodiceRegione(monthcol.CodiceComuneConiuge);
                        }

                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(item.Piede.AFIrpefComunaleConiuge) && item.DatiAssistenza != null)
                        {
                            monthcol.CodiceComuneConiuge = item.DatiAssistenza.CodAddizComunaleDaTrattenereConiuge.ToString();
                            monthcol.CodiceRegioneConiuge = PrendiCodiceRegione(monthcol.CodiceComuneConiuge);
                        }
                    }
                }
            }

            return myCol;
        }
        /// <summary>
        /// Totals the municipal surtax advance per employee for June to mese - 1 of anno; negative
        /// amounts add up like positive ones. Municipality codes come from the 730 row's advance
        /// codes, with the region looked up from each.
        /// </summary>
        internal ObservableCollection<StoricoAssistenza> CaricaStoricoAssistenzaAccAddCom(int idazienda, int anno, int mese)
        {
            int mesedal = anno * 100 + 6; // dal mese 6 di questo anno
            int meseal = anno * 100 + (mese - 1); // fino a precedente rispetto a mese da due
            ObservableCollection<StoricoAssistenza> ItemsPerEspAddComEF = new ObservableCollection<StoricoAssistenza>();
            using (var DNROC = new LibreriaDBContext())
            {
                var Tpiedefiltrato = DNROC.cedolinipiede.Where(Tpiede => Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                    && Tpiede.cedolini.cedolinitipi.MeseCompetenza >= mesedal && Tpiede.cedolini.cedolinitipi.MeseCompetenza <= meseal).OrderBy(Tpiede => Tpiede.Id).
                    Select(Tpiede => new { Matricola = Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione, Cedolino = Tpiede.cedolini, Piede = Tpiede, rapportolavoro=DNROC.rapportilavoro730.FirstOrDefault(x=>x.IdAnagrafica== (int?)Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAnagrafica && x.Anno==anno), mese=Tpiede.cedolini.cedolinitipi.MeseCompetenza%100});

                foreach (var item in Tpiedefiltrato)  // anche valori negativi
                {
                    if (!item.Piede.AFAccontoIrpefComunale.IsNullOrZero() || !item.Piede.AFAccontoIrpefComunaleConiuge.IsNullOrZero())
                    {
                        var SAItem = ItemsPerEspAddComEF.FirstOrDefault(t => t.Matricola == item.Matricola);
                        if (SAItem == null) { SAItem = new StoricoAssistenza() { Matricola = item.Matricola }; ItemsPerEspAddComEF.Add(SAItem); }
                        SAItem.AFAccontoIrpefComunale += item.Piede.AFAccontoIrpefComunale.ToDecimal();
						SAItem.AFAccontoIrpefComunaleConiuge += item.Piede.AFAccontoIrpefComunaleConiuge.ToDecimal();

                        if (!item.Piede.AFAccontoIrpefComunale.IsNullOrZero() && item.rapportolavoro != null)
                        {
                            SAItem.CodiceComune = item.rapportolavoro.CodAccontoComunaleDaTrattenere.ToString();
                            SAItem.CodiceRegione = this.PrendiCodiceRegione(SAItem.CodiceComune);
                        }
                        if (!item.Piede.AFAccontoIrpefComunaleConiuge.IsNullOrZero() && item.rapportolavoro != null)
                        {
                            SAItem.CodiceComuneConiuge = item.rapportolavoro.CodAccontoComunaleDaTrattenereConiuge.ToString();
                            SAItem.CodiceRegioneConiuge = this.PrendiCodiceRegione(SAItem.CodiceComuneConiuge);
                        }
                    }
                }
            }
            return ItemsPerEspAddComEF;
        }

        /// <summary>
        /// Resolves a cadastral municipality code to the CodiceErario of its region through comuni,
        /// province and regioni in LibreriaFilesContext. A code not found, or any missing link,
        /// returns an empty string.
        /// </summary>
        private string PrendiCodiceRegione(string codiceComune)
        {
            string CodiceRegione = string.Empty;

            using(var ProvRegioni = new Libreria.DataContext.LibreriaFilesContext())
            {
                var ufficio = ProvRegioni.comuni.FirstOrDefault(x => x.CodiceCatastale == codiceComune);
                if(ufficio != null)
                {
                    var provincia = ProvRegioni.province.FirstOrDefault(x => x.Id == ufficio.IdProvince);
                    if(provincia != null)
                    {
                        var regione = ProvRegioni.regioni.FirstOrDefault(x => x.Id == provincia.IdRegioni);
                        if(regione != null)
                            CodiceRegione = regione.CodiceErario.ToString();
                    }
                }
            }
            
            return CodiceRegione;
        }
        /// <summary>
        /// Totals eight flat-tax fields per employee for June to mese - 1 of anno; the negated AND
        /// creates a record when at least one of them is non-zero on a footer.
        /// </summary>
        internal ObservableCollection<StoricoCedolare> CaricaStoricoCedolare(int idazienda, int anno, int mese)
        {
            int mesedal = anno * 100 + 6; // dal mese 6 di questo anno
            int meseal = anno * 100 + (mese - 1); // fino a precedente rispetto a mese da due
            ObservableCollection<StoricoCedolare> ItemsPerEspAddComEF = new ObservableCollection<StoricoCedolare>();
            using (var DNROC = new LibreriaDBContext())
            {
                var Tpiedefiltrato = DNROC.cedolinipiede.Where(Tpiede => Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                    && Tpiede.cedolini.cedolinitipi.MeseCompetenza >= mesedal && Tpiede.cedolini.cedolinitipi.MeseCompetenza <= meseal).OrderBy(Tpiede => Tpiede.Id).
                    Select(Tpiede => new { Matricola = Tpiede.cedolini.rapportilavorovarianti.rapportilavoro.ProgressivoAssunzione, Cedolino = Tpiede.cedolini, Piede = Tpiede, mese=Tpiede.cedolini.cedolinitipi.MeseCompetenza%100});

                foreach (var item in Tpiedefiltrato)  // anche valori negativi
                {
                    if (!(item.Piede.AFCedolareSecca.IsNullOrZero() && item.Piede.AFCedolareSeccaAcconto1.IsNullOrZero() && item.Piede.AFCedolareSeccaAcconto1Coniuge.IsNullOrZero() && item.Piede.AFCedolareSeccaAcconto2.IsNullOrZero() && item.Piede.AFCedolareSeccaAcconto2Coniuge.IsNullOrZero() && item.Piede.AFCedolareSeccaConiuge.IsNullOrZero() && item.Piede.AFCreditoCedolareSecca.IsNullOrZero() && item.Piede.AFCreditoCedolareSeccaConiuge.IsNullOrZero()))
                    {
                        var SAItem = ItemsPerEspAddComEF.FirstOrDefault(t => t.Matricola == item.Matricola);
                        if (SAItem == null) { SAItem = new StoricoCedolare() { Matricola = item.Matricola }; ItemsPerEspAddComEF.Add(SAItem); }
                        
                        SAItem.AFCedolareSecca += item.Piede.AFCedolareSecca.ToDecimal();
                        SAItem.AFCedolareSeccaAcconto1 += item.Piede.AFCedolareSeccaAcconto1.ToDecimal();
                        SAItem.AFCedolareSeccaAcconto1Coniuge += item.Piede.AFCedolareSeccaAcconto1Coniuge.ToDecimal();
                        SAItem.AFCedolareSeccaAcconto2 += item.Piede.AFCedolareSeccaAcconto2.ToDecimal();
                        SAItem.AFCedolareSeccaAcconto2Coniuge += item.Piede.AFCedolareSeccaAcconto2Coniuge.ToDecimal();
                        SAItem.AFCedolareSeccaConiuge += item.Piede.AFCedolareSeccaConiuge.ToDecimal();
                        SAItem.AFCreditoCedolareSecca += item.Piede.AFCreditoCedolareSecca.ToDecimal();
                        SAItem.AFCreditoCedolareSeccaConiuge += item.Piede.AFCreditoCedolareSeccaConiuge.ToDecimal();
                    }
                }
            }
            return ItemsPerEspAddComEF;
        }




        /// <summary>
        /// For each employment with dependants in the annual data of anno, the spouse ("C") takes
        /// slot 01, the first child ("F") slot 02 and each other dependant the next slot from 03.
        /// Parentela is "1" by default, "2" for a relative who is not a child, and "3" when flagged
        /// disabled, overriding both. The tax-load percentage, truncated to an integer, fills the
        /// first mese months.
        /// </summary>
        internal ObservableCollection<Familiari> CaricaFamiliari(int idazienda, int anno, int mese)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var query = from Trapp in DNROC.rapportilavoro
                            where Trapp.IdAzienda == idazienda
                            select new
                            {
                                rapporto = Trapp,
                                familiari = (from Tana in DNROC.anagraficacarichi
                                             where Tana.anagraficadatiannuali.IdAnagrafica == Trapp.IdAnagrafica
                                               && Tana.anagraficadatiannuali.AnnoDecorrenza == anno

                                             select new
                                             {
                                                 parentela = Tana.anagraficafamiliari.Tipo,
                                                 codicefiscale = Tana.anagraficafamiliari.anagrafica_IdAnagraficaFamiliare.CodiceFiscale,
                                                 percentuale = Tana.CaricoFiscale,
                                                 swInabile = Tana.anagraficafamiliari.anagrafica_IdAnagraficaFamiliare.swInabile
                                             }
                                    ).ToList()
                            };

                // The query is materialized before grouping, so each nested dependant list is
                // already in memory.
                var source = query.ToList();
                ObservableCollection<Familiari> result = new ObservableCollection<Familiari>();


                foreach (var item in source)
                {
                    if (item.familiari != null)
                    {
                        if (item.familiari.Count() != 0)
                        {
                            // When two employments share a Matricola, the second writes into the
                            // same record and restarts its extra slots at 03.
                            EsportazioneCP.Model.Familiari record = result.FirstOrDefault(x => x.Matricola == item.rapporto.ProgressivoAssunzione);
                            if (record == null)
                            {
                                record = new EsportazioneCP.Model.Familiari() { Matricola = item.rapporto.ProgressivoAssunzione };
                                result.Add(record);

                            }

                            // Only the first spouse and first child go into the fixed slots.
                            var coniuge = item.familiari.FirstOrDefault(x => x.parentela == "C");
                            if (coniuge != null)
                            {
                                record.CodiceFiscale01 = coniuge.codicefiscale;
                                record.Parentela01 = "1";
                                if (coniuge.swInabile.GetValueOrDefault()) record.Parentela01 = "3";

                                for (int i = 0; i < mese; i++)
                                    record.Percentuale01[i] = (int)Libreria.FunzioniNumeriche.ToDecimal(coniuge.percentuale);
                            }

                            var figlio = item.familiari.FirstOrDefault(x => x.parentela == "F");
                            if (figlio != null)
                            {
                                record.CodiceFiscale02 = figlio.codicefiscale;
                                record.Parentela02 = "1";
                                if (figlio.swInabile.GetValueOrDefault()) record.Parentela02 = "3";

                                for (int i = 0; i < mese; i++)
                                    record.Percentuale02[i] = (int)Libreria.FunzioniNumeriche.ToDecimal(figlio.percentuale);
                            }


                            int index = 2;
                            // Keeps further children and other relatives but drops any whose tax
                            // code equals slot 02's, so the child already placed is not repeated.
                            foreach (var altriparenti in item.familiari.Where(x => x.parentela != "C" && x.codicefiscale != record.CodiceFiscale02))
                            {
                                index++;
                                // Slots are reached by property name, "CodiceFiscale03",
                                // "CodiceFiscale04" and so on; GetProperty returns null for a name
                                // the class lacks, and SetValue on it then throws.
                                record.GetType().GetProperty("CodiceFiscale" + index.ToString("00")).SetValue(record, altriparenti.codicefiscale, null);

                                string parentela = "1";
                                if (altriparenti.parentela != "F") parentela = "2";
                                if (altriparenti.swInabile.GetValueOrDefault()) parentela = "3";
                                record.GetType().GetProperty("Parentela" + index.ToString("00")).SetValue(record, parentela, null);

                                // The percentage array is filled in place, so it is not assigned
                                // back. If it is missing, the slot keeps bridator tax code and kinship
                                // but gets no monthly values.
                                int[] percentuale = record.GetType().GetProperty("Percentuale" + index.ToString("00")).GetValue(record, null) as int[];
                                for (int i = 0; i < mese; i++)
                                {
                                    if (percentuale != null)
                                        percentuale[i] = (int)Libreria.FunzioniNumeriche.ToDecimal(altriparenti.percentuale);
                                }

                            }


                        }
                    }
                }

                return result;
            }
        }


        /// <summary>
        /// Builds TFR data per employee for employments not dismissed before anno that have annual
        /// data for anno. Pre-2001 figures come from the employment, previous-year figures from the
        /// annual data, current-year amounts from payslips of January to mese - 1. Seniority is
        /// kept as Anzianita, years plus months in hundredths, and as AnzianitaMesi, a month count.
        /// </summary>
        internal ObservableCollection<DatiTFR> CaricaDatiTFR(int idazienda, int anno, int mese)
        {
            // tl splits month counts into years and months.
            int tl = 12;
            int mesedal = anno * 100 + 1;
            int meseal = anno * 100 + mese - 1;
            ObservableCollection<DatiTFR> datitfr = new ObservableCollection<DatiTFR>();

            using (var context = new LibreriaDBContext())
            {
                var rapporti1 = from Trapp in context.rapportilavoro
                                where Trapp.IdAzienda == idazienda
                                where Trapp.DataLicenziamento == null ||
                                Trapp.DataLicenziamento.Value.Year >= anno
                                where Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) != null
                                select Trapp;

                var retVal1 = rapporti1.Select(Trapp => new
                {
                    rapporto = Trapp,
                    datiannuali = Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno)
                });
                var items = retVal1.ToList();

                var cedolini1 = from Tced in context.cedolini
                                where Tced.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda
                                where Tced.rapportilavorovarianti.rapportilavoro.DataLicenziamento == null ||
                                Tced.rapportilavorovarianti.rapportilavoro.DataLicenziamento.Value.Year >= anno
                                where Tced.rapportilavorovarianti.rapportilavoro.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) != null
                                where Tced.cedolinitipi.MeseCompetenza >= mesedal
                                where Tced.cedolinitipi.MeseCompetenza <= meseal
                                select Tced;

                var retVal2 = cedolini1.Select(Tced => new
                {
                    idrapporto = Tced.rapportilavorovarianti.IdRapportoLavoro,
                    cedolino = Tced,
                    piede = Tced.cedolinipiede.First(),
                    tfr = Tced.cedolinitfr.FirstOrDefault()
                });

                var items2 = retVal2.ToList();


                foreach (var item in items)
                {
                    // One DatiTFR per employee number. A second employment with the same number is
                    // merged into the existing entry, adding bridator payslip totals, while the scalar
                    // fields take the later employment's values.
                    DatiTFR dtfr = datitfr.FirstOrDefault(pp => pp.Matricola == item.rapporto.ProgressivoAssunzione);
                    if (dtfr == null)
                    {
                        dtfr = new DatiTFR();
                        dtfr.Matricola = item.rapporto.ProgressivoAssunzione;
                        datitfr.Add(dtfr);
                    }
                    if (item.rapporto.TipoSceltaTfr != null)
                        dtfr.TipoScelta = item.rapporto.TipoSceltaTfr;
                    if (item.rapporto.DataSceltaTfr != null)
                        dtfr.DataRicezione = item.rapporto.DataSceltaTfr.Value.ToString("ddMMyyyy");
                    // Only the enrolment year matters: before 1993 gives "A93", 1993 or later
                    // "P93".
                    if (item.rapporto.DataIscrizionePrevidenzaObbligatoria != null)
                        dtfr.DataIscrizionePrevObbl = item.rapporto.DataIscrizionePrevidenzaObbligatoria.Value.Year < 1993 ? "A93" : "P93";
                    dtfr.TipoIscrizioneFondo = item.rapporto.TipoIscrizioneFondo;

                    // Total accrual to 2000 is company share plus fund share.
                    decimal fa2000 = FunzioniNumeriche.ToDecimal(item.rapporto.AccantonamentoAzienda2000) + FunzioniNumeriche.ToDecimal(item.rapporto.AccantonamentoFondi2000);
                    dtfr.AccantonamentoComplessivoAl2000 = fa2000;
                    dtfr.AccantonamentoFondiAl2000 = FunzioniNumeriche.ToDecimal(item.rapporto.AccantonamentoFondi2000);
                    // Full-time months before 2001 become years.months: 30 months give 2 + 6/100 =
                    // 2.06.
                    if (!FunzioniNumeriche.IsNullOrZero(item.rapporto.MesiAnzianita2000TempoPieno))
                        dtfr.MesiAnzianitaAl2000 = (decimal)(item.rapporto.MesiAnzianita2000TempoPieno / tl) + (decimal)(item.rapporto.MesiAnzianita2000TempoPieno % tl) / 100;
                    if (!FunzioniNumeriche.IsNullOrZero(item.rapporto.MesiAnzianita2000TempoParziale))
                    {
                        dtfr.MesiAnzianitaAl2000 += (int)item.rapporto.MesiAnzianita2000TempoParziale.Value / tl + (item.rapporto.MesiAnzianita2000TempoParziale.Value % tl / 100);
                        dtfr.MesiAnzianitaPTAl2000 = (decimal)((int)item.rapporto.MesiAnzianita2000TempoParziale.Value / tl) + (item.rapporto.MesiAnzianita2000TempoParziale.Value % tl / 100);
                    }
                    dtfr.MesiAbbattimento = FunzioniNumeriche.ToInt(item.rapporto.MesiAnzianita2000TempoPieno) + (int)FunzioniNumeriche.ToDecimal(item.rapporto.MesiAnzianita2000TempoParzialeUtili);
                    dtfr.MesiAbbattimentoPT = (int)FunzioniNumeriche.ToDecimal(item.rapporto.MesiAnzianita2000TempoParzialeUtili);
                    dtfr.Anzianita = dtfr.MesiAnzianitaAl2000;
                    // AnzianitaMesi converts back: 2.06 gives 2 * 12 + 0.06 * 100 = 30 months.
                    dtfr.AnzianitaMesi = (int)dtfr.MesiAnzianitaAl2000 * tl + (dtfr.MesiAnzianitaAl2000 - (int)dtfr.MesiAnzianitaAl2000) * 100;


                    if (item.datiannuali != null)
                    {
                        dtfr.AnticipiAP = FunzioniNumeriche.ToDecimal(item.datiannuali.AnticipiTfr);
                        dtfr.ImpostaAnticipiAP = FunzioniNumeriche.ToDecimal(item.datiannuali.RitenuteAnticipiTfr);
                        dtfr.AccontiAP = FunzioniNumeriche.ToDecimal(item.datiannuali.AccontiTfr);
                        dtfr.ImpostaAccontiAP = FunzioniNumeriche.ToDecimal(item.datiannuali.RitenuteAccontiTfr);
                        dtfr.AccantonamentoTesoreriaAP = FunzioniNumeriche.ToDecimal(item.datiannuali.AccantonamentoTesoreria);
                        decimal ad2000 = FunzioniNumeriche.ToDecimal(item.datiannuali.AccantonamentoAzienda) + FunzioniNumeriche.ToDecimal(item.datiannuali.AccantonamentoFondi);
                        decimal dp2000 = ad2000 + (dtfr.AnticipiAP += dtfr.AccontiAP);
                        // dp2000 holds the annual company and fund accruals plus advances and
                        // acconti; the post-2000 total subtracts the pre-2001 total and the taxed
                        // net revaluations from it.
                        dtfr.AccantonamentoComplessivoDal2001 = (dp2000 - (dtfr.AccantonamentoComplessivoAl2000 + FunzioniNumeriche.ToDecimal(item.datiannuali.RivalutazioniNetteAssoggettate)));
                        dtfr.RivalutazioneDal2001 = FunzioniNumeriche.ToDecimal(item.datiannuali.RivalutazioniNetteAssoggettate);
                        dtfr.FondiDal2001 = FunzioniNumeriche.ToDecimal(item.datiannuali.AccantonamentoFondi) - dtfr.AccantonamentoFondiAl2000;
                        // FondiDal2007 further removes the fund accrual up to 2006 from the
                        // post-2000 fund amount.
                        dtfr.FondiDal2007 = dtfr.FondiDal2001 - FunzioniNumeriche.ToDecimal(item.rapporto.AccantonamentoFondi2006);
                        if (!FunzioniNumeriche.IsNullOrZero(item.datiannuali.MesiAnzianita2001TempoPieno))
                            dtfr.Anzianita += (decimal)(item.datiannuali.MesiAnzianita2001TempoPieno / tl) + (decimal)(item.datiannuali.MesiAnzianita2001TempoPieno % tl) / 100;
                        if (!FunzioniNumeriche.IsNullOrZero(item.datiannuali.MesiAnzianita2001TempoParziale))
                            dtfr.Anzianita += (decimal)((int)item.datiannuali.MesiAnzianita2001TempoParziale.Value / tl) + (item.datiannuali.MesiAnzianita2001TempoParziale.Value % tl / 100);
                        // Months from 2001 on go into AnzianitaMesi as counts, while Anzianita
                        // above got them in years.months form.
                        dtfr.AnzianitaMesi += FunzioniNumeriche.ToInt(item.datiannuali.MesiAnzianita2001TempoPieno);
                        dtfr.AnzianitaMesi += FunzioniNumeriche.ToInt((int)FunzioniNumeriche.ToDecimal(item.datiannuali.MesiAnzianita2001TempoParziale));
                    }

                    // Payslips are matched to the employment by bridator id, through the variant's
                    // IdRapportoLavoro.
                    foreach (var c in items2.Where(pp => pp.idrapporto == item.rapporto.Id))
                    {
                        // Each accrual counts net of bridator pension contribution, for both the
                        // company part and the fund part.
                        dtfr.AccantonamentoComplessivoAC += FunzioniNumeriche.ToDecimal(c.piede.AccantonamentoTfrAzienda) - FunzioniNumeriche.ToDecimal(c.piede.ContributoIvsTfrAzienda);
                        dtfr.AccantonamentoComplessivoAC += FunzioniNumeriche.ToDecimal(c.piede.AccantonamentoTfrFondo) - FunzioniNumeriche.ToDecimal(c.piede.ContributoIvsTfrFondo);
                        dtfr.FondiAC += FunzioniNumeriche.ToDecimal(c.piede.AccantonamentoTfrFondo) - FunzioniNumeriche.ToDecimal(c.piede.ContributoIvsTfrFondo);
                        dtfr.AnticipiAC += FunzioniNumeriche.ToDecimal(c.piede.AnticipiTfr);
                        dtfr.ImpostaAnticipiAC += FunzioniNumeriche.ToDecimal(c.piede.RitenuteAnticipiTfr);
                        dtfr.AccontiAC += FunzioniNumeriche.ToDecimal(c.piede.AccontiTfr);
                        dtfr.ImpostaAccontiAC += FunzioniNumeriche.ToDecimal(c.piede.RitenuteAccontiTfr);
                        // Each payslip adds bridator month coefficient in hundredths, matching the
                        // years.months encoding of Anzianita. A coefficient of 100 adds 0.01 here
                        // and 100 to AnzianitaMesi below.
                        dtfr.Anzianita += FunzioniNumeriche.ToDecimal(c.cedolino.CoefficienteMeseAnzianita) / 100;
                        dtfr.AnzianitaMesi += (int)FunzioniNumeriche.ToDecimal(c.cedolino.CoefficienteMeseAnzianita);
                    }
                }
            }



            return datitfr;
        }
        /// <summary>
        /// Monthly TFR accrual per employee for January to mese - 1 of anno. Employments qualify
        /// when not dismissed before anno or when they have annual data for anno, a wider test than
        /// CaricaDatiTFR's. Each payslip adds to the slot of its competence month.
        /// </summary>
        internal ObservableCollection<MaturatoTFR> CaricaMaturatoTFR(int idazienda, int anno, int mese)
        {
            int mesedal = (anno * 100) + 1;
            int meseal = (anno * 100) + (mese - 1);
            ObservableCollection<MaturatoTFR> liMaturato1 = new ObservableCollection<MaturatoTFR>();

            MaturatoTFR rMaturata;
            int iMese;

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var quer = (from Trapp in db.rapportilavoro
                        where Trapp.IdAzienda == idazienda &&
                        (Trapp.DataLicenziamento == null ||
                        ((DateTime)Trapp.DataLicenziamento).Year >= anno ||
                        Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) != null)
                        select new
                        {
                            rapporto = Trapp,
                            datiannuali = Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno)
                        }).ToList();

                var dati = (from Tced in db.cedolini
                       where Tced.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda &&
                                (Tced.rapportilavorovarianti.rapportilavoro.DataLicenziamento == null ||
                                ((DateTime)Tced.rapportilavorovarianti.rapportilavoro.DataLicenziamento).Year >= anno ||
                                Tced.rapportilavorovarianti.rapportilavoro.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) != null) &&
                                Tced.cedolinitipi.MeseCompetenza >= mesedal && Tced.cedolinitipi.MeseCompetenza <= meseal
                        select new
                        {
                            idrapporto = Tced.rapportilavorovarianti.IdRapportoLavoro,
                            cedolino = Tced,
                            mese = Tced.cedolinitipi.MeseCompetenza % 100,
                            piede = Tced.cedolinipiede.First(),
                            tfr = Tced.cedolinitfr.FirstOrDefault()
                        }).ToList();

                foreach (var item in quer)
                {
                    rMaturata = liMaturato1.FirstOrDefault(p => p.Matricola == item.rapporto.ProgressivoAssunzione);

                    if (rMaturata == null)
                    {
                        rMaturata = new MaturatoTFR();
                        rMaturata.Matricola = item.rapporto.ProgressivoAssunzione;
                        liMaturato1.Add(rMaturata);
                    }

                    foreach (var rDati in dati.Where(x=> x.idrapporto == item.rapporto.Id))
                    {
                        iMese = rDati.mese - 1;
                        // Maturato is the company share plus the pension fund share, each net of
                        // bridator IVS contribution.
                        rMaturata.Maturato[iMese] += FunzioniNumeriche.ToDecimal(rDati.piede.AccantonamentoTfrAzienda) - FunzioniNumeriche.ToDecimal(rDati.piede.ContributoIvsTfrAzienda);
                        rMaturata.Maturato[iMese] += FunzioniNumeriche.ToDecimal(rDati.piede.AccantonamentoTfrFondo) - FunzioniNumeriche.ToDecimal(rDati.piede.ContributoIvsTfrFondo);
                        rMaturata.Fondi[iMese] += FunzioniNumeriche.ToDecimal(rDati.piede.AccantonamentoTfrFondo) - FunzioniNumeriche.ToDecimal(rDati.piede.ContributoIvsTfrFondo);
                        rMaturata.Tesoreria[iMese] += FunzioniNumeriche.ToDecimal(rDati.piede.AccantonamentoTfrTesoreria);
                        // Ditta is the company share net of IVS minus the part paid to the
                        // treasury: 100 accrued, 5 IVS and 30 to the treasury give 65.
                        rMaturata.Ditta[iMese] += FunzioniNumeriche.ToDecimal(rDati.piede.AccantonamentoTfrAzienda) - FunzioniNumeriche.ToDecimal(rDati.piede.ContributoIvsTfrAzienda);
                        rMaturata.Ditta[iMese] -= FunzioniNumeriche.ToDecimal(rDati.piede.AccantonamentoTfrTesoreria);
                    }
                }
            }

            return liMaturato1;
        }


        /// <summary>
        /// Monthly TFR advances per employee for January to mese - 1 of anno, with the same
        /// employment test as CaricaMaturatoTFR. Anticipi adds advances and acconti for each
        /// payslip's competence month.
        /// </summary>
        internal ObservableCollection<AnticipiTFR> CaricaAnticipiTFR(int idazienda, int anno, int mese)
        {
            int mesedal = (anno * 100) + 1;
            int meseal = (anno * 100) + (mese - 1);
            ObservableCollection<AnticipiTFR> liAnticipi1 = new ObservableCollection<AnticipiTFR>();

            AnticipiTFR rAnticipi;
            int iMese;

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var quer = (from Trapp in db.rapportilavoro
                        where Trapp.IdAzienda == idazienda &&
                        (Trapp.DataLicenziamento == null ||
                        ((DateTime)Trapp.DataLicenziamento).Year >= anno ||
                        Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) != null)
                        select new
                        {
                            rapporto = Trapp,
                            datiannuali = Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno)
                        }).ToList();

                var dati = (from Tced in db.cedolini
                       where Tced.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda &&
                                (Tced.rapportilavorovarianti.rapportilavoro.DataLicenziamento == null ||
                                ((DateTime)Tced.rapportilavorovarianti.rapportilavoro.DataLicenziamento).Year >= anno ||
                                Tced.rapportilavorovarianti.rapportilavoro.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) != null) &&
                                Tced.cedolinitipi.MeseCompetenza >= mesedal && Tced.cedolinitipi.MeseCompetenza <= meseal
                        select new
                        {
                            idrapporto = Tced.rapportilavorovarianti.IdRapportoLavoro,
                            cedolino = Tced,
                            mese = Tced.cedolinitipi.MeseCompetenza % 100,
                            piede = Tced.cedolinipiede.First(),
                            tfr = Tced.cedolinitfr.FirstOrDefault()
                        }).ToList();

                foreach (var item in quer)
                {
                    rAnticipi = liAnticipi1.FirstOrDefault(p => p.Matricola == item.rapporto.ProgressivoAssunzione);

                    if (rAnticipi == null)
                    {
                        rAnticipi = new AnticipiTFR();
                        rAnticipi.Matricola = item.rapporto.ProgressivoAssunzione;
                        liAnticipi1.Add(rAnticipi);
                    }

                    foreach (var rDati in dati.Where(x=> x.idrapporto == item.rapporto.Id))
                    {
                        iMese = rDati.mese - 1;
                        rAnticipi.Anticipi[iMese] +=FunzioniNumeriche.ToDecimal(rDati.piede.AnticipiTfr);
                        rAnticipi.Anticipi[iMese] +=FunzioniNumeriche.ToDecimal(rDati.piede.AccontiTfr);
                        // When a slip has advances, the amount recovered from the treasury moves
                        // from Anticipi to Tesoreria: advances 1000 with 300 recovered give
                        // Anticipi 700 and Tesoreria 300. Acconti alone move nothing.
                        if (FunzioniNumeriche.ToDecimal(rDati.piede.AnticipiTfr)!=0)
                        {
                            rAnticipi.Anticipi[iMese] -= FunzioniNumeriche.ToDecimal(rDati.piede.QuotaRecuperataTesoreria);
                            rAnticipi.Tesoreria[iMese] += FunzioniNumeriche.ToDecimal(rDati.piede.QuotaRecuperataTesoreria);
                        }
                    }
                }
            }

            return liAnticipi1;
        }

        /// <summary>
        /// TFR payout data per employee for January to mese - 1 of anno: the month of the last
        /// advance and, from the payslip that pays TFR, the paid, reduced and revalued amounts.
        /// </summary>
        internal System.Collections.ObjectModel.ObservableCollection<EsportazioneCP.Model.LiquidatoTFR> CaricaLiquidatoTFR(int idazienda, int anno, int mese)
        {
            int mesedal = anno * 100 + 1;
            int meseal = anno * 100 + (mese - 1);

            System.Collections.ObjectModel.ObservableCollection<EsportazioneCP.Model.LiquidatoTFR> lista = new System.Collections.ObjectModel.ObservableCollection<EsportazioneCP.Model.LiquidatoTFR>();

            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                var rapporti = db.rapportilavoro.Where(Trapp => Trapp.IdAzienda == idazienda && (Trapp.DataLicenziamento == null || ((DateTime)Trapp.DataLicenziamento).Year >= anno || Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) != null)).Select(Trapp => new { rapporto = Trapp, datiannuali = Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) }).ToList();
                var cedolini = db.cedolini.Where(Tced => Tced.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda && (Tced.rapportilavorovarianti.rapportilavoro.DataLicenziamento == null || ((DateTime)Tced.rapportilavorovarianti.rapportilavoro.DataLicenziamento).Year >= anno || Tced.rapportilavorovarianti.rapportilavoro.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) != null) && Tced.cedolinitipi.MeseCompetenza >= mesedal && Tced.cedolinitipi.MeseCompetenza <= meseal).Select(Tced => new { idrapporto = Tced.rapportilavorovarianti.IdRapportoLavoro, cedolino = Tced, mese = Tced.cedolinitipi.MeseCompetenza % 100 , piede = Tced.cedolinipiede.First(), tfr = Tced.cedolinitfr.FirstOrDefault() }).ToList();
                foreach (var item in rapporti)
                {
                    var dipendente = lista.FirstOrDefault(dd => dd.Matricola == item.rapporto.ProgressivoAssunzione);
                    if (dipendente == null)
                    {
                        dipendente = new EsportazioneCP.Model.LiquidatoTFR();
                        dipendente.Matricola = item.rapporto.ProgressivoAssunzione;
                        lista.Add(dipendente);
                    }

                    // Running total of what went to the fund minus bridator contribution, on slips up
                    // to and including the payout slip, because the loop walks the slips in query
                    // order.
                    decimal accantonato = 0;
                    foreach (var ced in cedolini.Where(xx => xx.idrapporto == item.rapporto.Id))
                    {
                        // MeseAnticipi ends as the last month, in query order, whose slip has
                        // advances.
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(ced.piede.AnticipiTfr)) dipendente.MeseAnticipi = ced.mese;
                        accantonato += Libreria.FunzioniNumeriche.ToDecimal(ced.piede.AccantonamentoTfrFondo);
                        accantonato -= Libreria.FunzioniNumeriche.ToDecimal(ced.piede.ContributoIvsTfrFondo);
                        // A slip with TfrErogato fills the payout fields; with more than one, the
                        // last overwrites the others.
                        if (ced.tfr != null && !Libreria.FunzioniNumeriche.IsNullOrZero(ced.tfr.TfrErogato))
                        {
                            dipendente.MeseLiquidazione = ced.mese;
                            dipendente.TFRLiquidato2000 = Libreria.FunzioniNumeriche.ToDecimal(ced.tfr.Accantonamento2000);
                            dipendente.Abbattimento = Libreria.FunzioniNumeriche.ToDecimal(ced.tfr.Abbattimento);
                            dipendente.TFRLiquidato2001 = Libreria.FunzioniNumeriche.ToDecimal(ced.tfr.Maturato2001);
                            if (item.datiannuali != null)
                            {
                                dipendente.TFRLiquidato2001 -= Libreria.FunzioniNumeriche.ToDecimal(item.datiannuali.AccantonamentoFondi);
                                dipendente.TFRLiquidato2001 -= Libreria.FunzioniNumeriche.ToDecimal(item.datiannuali.AnticipiTfr);
                            }
                            // TFRLiquidato2001 is Maturato2001 minus annual fund accrual and
                            // advances, minus the running fund accrual: 5000 matured, 1000 and 200
                            // from annual data and 300 accrued so far give 3500.
                            dipendente.TFRLiquidato2001 -= accantonato;
                            // Riduzione adds the ordinary and seasonal deductions.
                            dipendente.Riduzione = Libreria.FunzioniNumeriche.ToDecimal(ced.tfr.Detrazione) + Libreria.FunzioniNumeriche.ToDecimal(ced.tfr.DetrazioneStagionali);
                            dipendente.RivalutazioneNetta = Libreria.FunzioniNumeriche.ToDecimal(ced.tfr.RivalutazioneTotaleNetta);
                            dipendente.RecuperoTesoreria = Libreria.FunzioniNumeriche.ToDecimal(ced.piede.QuotaRecuperataTesoreria);
                            dipendente.Rivalutazione = Libreria.FunzioniNumeriche.ToDecimal(ced.tfr.RivalutazioneAnnoLorda);
                            dipendente.ImpostaSostitutiva = Libreria.FunzioniNumeriche.ToDecimal(ced.tfr.ImpostaSostitutiva);
                            dipendente.RivalutazioneTesoreria = Libreria.FunzioniNumeriche.ToDecimal(ced.piede.RivalutazioneTesoreria);
                            // The treasury revaluation is reported gross: bridator substitute tax is
                            // added back here and also exported on bridator own.
                            dipendente.RivalutazioneTesoreria += Libreria.FunzioniNumeriche.ToDecimal(ced.piede.ImpostaSostitutivaTesoreria);
                            dipendente.ImpostaSostitutivaTesoreria = Libreria.FunzioniNumeriche.ToDecimal(ced.piede.ImpostaSostitutivaTesoreria);
                        }
                    }
                }
            }

            return lista;
        }



        /// <summary>
        /// Monthly accrual quotas per employee in hundredths, each month capped at 100, from
        /// payslips of January to mese - 1 of anno.
        /// </summary>
        internal System.Collections.ObjectModel.ObservableCollection<EsportazioneCP.Model.Ratei> CaricaRatei(int idazienda, int anno, int mese)
        {
            int numeromensilita = 100;

            int mesedal = anno * 100 + 1;
            int meseal = anno * 100 + (mese - 1);

            System.Collections.ObjectModel.ObservableCollection<EsportazioneCP.Model.Ratei> lista = new System.Collections.ObjectModel.ObservableCollection<EsportazioneCP.Model.Ratei>();

            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                var rapporti = db.rapportilavoro.Where(Trapp => Trapp.IdAzienda == idazienda && (Trapp.DataLicenziamento == null || ((DateTime)Trapp.DataLicenziamento).Year >= anno || Trapp.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) != null)).Select(Trapp => new { rapporto = Trapp }).ToList();
                var cedolini = db.cedolini.Where(Tced => Tced.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda && (Tced.rapportilavorovarianti.rapportilavoro.DataLicenziamento == null || ((DateTime)Tced.rapportilavorovarianti.rapportilavoro.DataLicenziamento).Year >= anno || Tced.rapportilavorovarianti.rapportilavoro.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == anno) != null) && Tced.cedolinitipi.MeseCompetenza >= mesedal && Tced.cedolinitipi.MeseCompetenza <= meseal).Select(Tced => new { idrapporto = Tced.rapportilavorovarianti.IdRapportoLavoro, cedolino = Tced, mese = Tced.cedolinitipi.MeseCompetenza % 100, mesi = Tced.rapportilavorovarianti.contratti.NumeroMensilita }).ToList();
                foreach (var item in rapporti)
                {
                    var dipendente = lista.FirstOrDefault(dd => dd.Matricola == item.rapporto.ProgressivoAssunzione);
                    if (dipendente == null)
                    {
                        dipendente = new EsportazioneCP.Model.Ratei();
                        dipendente.Matricola = item.rapporto.ProgressivoAssunzione;
                        lista.Add(dipendente);
                    }

                    foreach (var ced in cedolini.Where(xx => xx.idrapporto == item.rapporto.Id))
                    {
                        var quantita = 100;
                        var meseindex = ced.mese - 1;
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(ced.cedolino.CoefficienteMensilita))
                        {
                            if (ced.mesi != null)
                            {
                                // CoefficienteMensilita becomes hundredths: 0.5 gives 50.
                                // Contracts with more than 12 monthly payments accrue the
                                // thirteenth and those with more than 13 also the fourteenth;
                                // without NumeroMensilita or with a zero coefficient neither
                                // accrues.
                                quantita = (int)(((decimal)numeromensilita * ced.cedolino.CoefficienteMensilita) ?? 0);
                                // Two slips in one month of 0.6 each add up to 120, kept at 100.
                                if ((int?)ced.mesi > 12) { dipendente.Tredicesime[meseindex] += quantita; if (dipendente.Tredicesime[meseindex] > 100) dipendente.Tredicesime[meseindex] = 100; }
                                if ((int?)ced.mesi > 13) { dipendente.Quattordicesime[meseindex] += quantita; if (dipendente.Quattordicesime[meseindex] > 100) dipendente.Quattordicesime[meseindex] = 100; }
                            }
                        }
                        // Holidays accrue a full month whenever the coefficient is non-zero,
                        // whatever bridator value.
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(ced.cedolino.CoefficienteFerie))
                        { 
                            quantita = 100;
                            dipendente.Ferie[meseindex] += quantita;
                            if (dipendente.Ferie[meseindex] > 100) dipendente.Ferie[meseindex] = 100;
                        }
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(ced.cedolino.CoefficientePermessi))
                        { 
                            quantita = 100;
                            // ExFestivita and ROL both follow the leave coefficient, each set to a
                            // full month.
                            dipendente.ExFestivita[meseindex] += quantita;
                            if (dipendente.ExFestivita[meseindex] > 100) dipendente.ExFestivita[meseindex] = 100;
                            dipendente.ROL[meseindex] += quantita;
                            if (dipendente.ROL[meseindex] > 100) dipendente.ROL[meseindex] = 100;
                        }
                    }
                }
            }

            return lista;
        }
		#region SediOperative
		/// <summary>
		/// Returns the company's sites with duplicates merged and codes filled. Sites are read in
		/// Id order; the first site for each IdAnagrafica is kept, and a later one with the same
		/// IdAnagrafica has its activities moved to the kept site and is deleted by CambiaAttivita.
		/// Kept sites with Codice 0 then get numbers after the highest existing code.
		/// </summary>
		internal ObservableCollection<aziendesedi> CaricaSedi(int idazienda)
		{
			ObservableCollection<aziendesedi> iElencoAppoggio = new ObservableCollection<aziendesedi>();

			// ieleenco only records Id and IdAnagrafica of the kept sites for the duplicate check.
			ObservableCollection<AziendeSedi> ieleenco = new ObservableCollection<AziendeSedi>();

			using (LibreriaDBContext iDB = new LibreriaDBContext())
			{
				foreach (var item in iDB.aziendesedi.Include(x => x.anagrafica)
					.Where(x => x.IdAziende == idazienda).OrderBy(o => o.Id).ToList())
				{
					var itemex = ieleenco.FirstOrDefault(x => x.IdAnagrafica == item.IdAnagrafica);
					if (itemex == null)
					{
						ieleenco.Add(new AziendeSedi()
						{
							Id = item.Id,
							IdAnagrafica = item.IdAnagrafica,
						});
						iElencoAppoggio.Add(item);
					}
					else
					{
						//la sede operativa è una ripetizione
						//devo assegnare tutte le attività alla prima sede
						CambiaAttivita(item.Id, itemex.Id);
					}
				}

				//attribuisco codici alle sedi presenti sui wizard
				byte CodSede = 0;
				// Existing codes 1 and 3 make the first uncoded site 4 and the next 5; with no
				// coded site numbering starts at 1. CodSede is a byte, so past 255 it wraps to 0.
				if (iElencoAppoggio.Where(x => x.Codice != 0).Count() != 0) CodSede = iElencoAppoggio.Where(x => x.Codice != 0).OrderByDescending(o => o.Codice).First().Codice;
				foreach (var item in iElencoAppoggio.Where(x => x.Codice == 0))
				{
					CodSede++;
					item.Codice = CodSede;
					// The site was loaded by iDB, so each SaveChanges writes its new code.
					iDB.SaveChanges();
				}
			}

			return iElencoAppoggio;
		}

		/// <summary>
		/// Moves every activity of site iditem to site idsede, then deletes iditem, in its own
		/// context. Activities are moved first so none still refers to the deleted row; First
		/// throws if iditem does not exist.
		/// </summary>
		private void CambiaAttivita(int iditem, int idsede)
		{
			using (LibreriaDBContext iDB = new LibreriaDBContext())
			{
				var itemsede = iDB.aziendesedi.First(x => x.Id == iditem);

				var listaatt = iDB.aziendeattivita.Where(x => x.IdSede == itemsede.Id).ToList();
				foreach (var Att in listaatt)
				{
					Att.IdSede = idsede;
					iDB.SaveChanges();
				}

				iDB.aziendesedi.Remove(itemsede);
				iDB.SaveChanges();
			}
		}
		#endregion

		#region Calcolo cantieri
		/// <summary>
		/// One Cantieri row per contract job of the company linked to a site, with site address,
		/// contractor and client details. The table from GestoreTabelle.GetTabelle(8) turns address
		/// type ids into names.
		/// </summary>
		internal ObservableCollection<Cantieri> CaricaCantieri(int idazienda)
		{
			var iListaAppoggioTabelle = GestoreTabelle.GetTabelle(8); //idcampo =  tss.aziendecantieri.tipoindirizzo

			ObservableCollection<Cantieri> ielencocantieri = new ObservableCollection<Cantieri>();

			using (LibreriaDBContext db = new LibreriaDBContext())
			{
				var somme = db.aziendeappaltocommessa.Where(Tcom => Tcom.aziendeappalto.IdAzienda == idazienda
				&& Tcom.aziendecantieri != null)
				.Select(Tcom => new
				{
					commessa = Tcom,
					appalto = Tcom.aziendeappalto,
					anagraficaappaltante = Tcom.aziendeappalto.anagrafica,
					anagraficacommittente = Tcom.aziendeappalto.anagrafica_IDCommittente,
					cantiere = Tcom.aziendecantieri
				});

				foreach (var item in somme)
				{
					Cantieri iCantieri = new Cantieri();
					// CodiceCantiere becomes an integer padded to five digits: 42 gives "00042";
					// CodiceCompleto keeps the unpadded text.
					iCantieri.Codice = FunzioniNumeriche.ToInt(item.commessa.CodiceCantiere).ToString("00000");
					iCantieri.CodiceCompleto = item.commessa.CodiceCantiere.ToString();
					iCantieri.CodiceIdentificativo = item.commessa.CodiceIdentificativoMUT;
					iCantieri.Descrizione = item.commessa.Descrizione;
					// Takes month and year from the short date string: with a dd/MM/yyyy pattern,
					// 05/03/2024 gives "032024". The result depends on the current culture's short
					// date format.
					if (item.appalto.DataInizio != null) iCantieri.DataInizio = item.appalto.DataInizio.Value.ToShortDateString().Substring(3, 2) + item.appalto.DataInizio.Value.
										ToShortDateString().Substring(6, 4);

					if (item.cantiere != null)
					{
						//indirizzo
						if (item.cantiere.TipoIndirizzo != null) iCantieri.TipoVia = iListaAppoggioTabelle.First(w => w.Id == item.cantiere.TipoIndirizzo).Descrizione.Trim();
						iCantieri.Indirizzo = item.cantiere.Indirizzo;
						iCantieri.Civico = item.cantiere.NumeroCivico;
						if (!String.IsNullOrEmpty(item.cantiere.Comune))
						{
							// When the municipality code is not found, Localita is used as the
							// name and the province stays empty.
							var c = RicercaComuneProvider.GetComune(item.cantiere.Comune);
							if (c != null)
							{
								iCantieri.Comune = c.Descrizione;
								iCantieri.Provincia = c.CodiceAuto;
							}
							else
								iCantieri.Comune = item.cantiere.Localita;
						}
					}
					if (item.anagraficaappaltante != null)
					{
						iCantieri.CodiceFiscaleAppaltatore = item.anagraficaappaltante.CodiceFiscale;
						iCantieri.Appaltatore = item.anagraficaappaltante.RagionprineVane;
					}
					iCantieri.Situazione = item.commessa.Situazione;
					// Activity code is padded to two characters: "5" gives "05".
					if (item.commessa.AttivitaDa2007 != null) iCantieri.Attivita = item.commessa.AttivitaDa2007.PadLeft(2, '0');
					if (item.anagraficacommittente != null)
					{
						iCantieri.CodiceFiscaleCommittente = item.anagraficacommittente.CodiceFiscale;
						iCantieri.Committente = item.anagraficacommittente.RagionprineVane;
						if (item.anagraficacommittente.TipologiaIndirizzoLegale != null) iCantieri.TipoViaCommittente = iListaAppoggioTabelle.First(w => w.Id == item.anagraficacommittente.TipologiaIndirizzoLegale).Descrizione.Trim();
						iCantieri.IndirizzoCommittente = item.anagraficacommittente.IndirizzoLegale;
						iCantieri.CivicoCommittente = item.anagraficacommittente.NumeroCivicoLegale;
						iCantieri.CodiceComuneCommittente = item.anagraficacommittente.ComuneLegale;
						if (!String.IsNullOrEmpty(item.anagraficacommittente.ComuneLegale))
						{
							var o = RicercaComuneProvider.GetComune(item.anagraficacommittente.ComuneLegale);
							if (o != null)
							{
								iCantieri.ComuneCommittente = o.Descrizione;
								iCantieri.ProvinciaCommittente = o.CodiceAuto;
							}
						}
						iCantieri.CAPCommittente = item.anagraficacommittente.CapLegale;
					}
					ielencocantieri.Add(iCantieri);
				}
			}

			return ielencocantieri;
		}
		#endregion

		#region Media occupazione
		/// <summary>
		/// Sums company workforce per INPS position transfer code and month, for all of anno - 1
		/// and for months before mese in anno.
		/// </summary>
		internal ObservableCollection<MediaOccupazione> CaricaMediaOccupazione(int idazienda, int anno, int mese)
		{
			ObservableCollection<MediaOccupazione> imediaoccupazione = new ObservableCollection<MediaOccupazione>();
			using (LibreriaDBContext db = new LibreriaDBContext())
			{
				var somme = db.uniemensazienda.Where(Tuni => Tuni.aziendeenti.IdAziende == idazienda &&
					(Tuni.Anno == anno - 1 ||
					(Tuni.Anno == anno && Tuni.Mese < mese)))
					.OrderBy(Tuni => Tuni.Anno)
					.ThenBy(Tuni => Tuni.Mese)
					.Select(Tuni => new
					{
						uniemensazienda = Tuni,
						posizione = Tuni.aziendeenti,
					});
				// Rows without a position or without a CodiceTravaso are skipped.
				foreach (var item in somme.Where(x => x.posizione != null && x.posizione.CodiceTravaso != null))
				{
					var media = imediaoccupazione.FirstOrDefault(x => x.Posizione == item.posizione.CodiceTravaso);
					if (media == null)
					{
						media = new MediaOccupazione();
						media.Posizione = item.posizione.CodiceTravaso.Value;
						imediaoccupazione.Add(media);
					}

					if (item.uniemensazienda.Anno == anno)
					{
						// Current-year months fill the AC arrays and earlier ones the AP arrays,
						// indexed by month - 1; positions with IdFondoSolidarietaINPS set and at
						// most 2 also add to the Fis arrays.
						media.MediaAC[item.uniemensazienda.Mese - 1] += FunzioniNumeriche.ToInt(item.uniemensazienda.ForzaAziendale);
						if (item.posizione.IdFondoSolidarietaINPS <= 2 && item.posizione.IdFondoSolidarietaINPS != null)
							media.MediaFisAC[item.uniemensazienda.Mese - 1] += FunzioniNumeriche.ToInt(item.uniemensazienda.ForzaAziendale);
					}
					else
					{
						media.MediaAP[item.uniemensazienda.Mese - 1] += FunzioniNumeriche.ToInt(item.uniemensazienda.ForzaAziendale);
						if (item.posizione.IdFondoSolidarietaINPS <= 2 && item.posizione.IdFondoSolidarietaINPS != null)
							media.MediaFisAP[item.uniemensazienda.Mese - 1] += FunzioniNumeriche.ToInt(item.uniemensazienda.ForzaAziendale);
					}
				}
			}
			return imediaoccupazione;
		}
		#endregion

		#region Iban dipendente
		/// <summary>
		/// Returns employee number and IBAN for each employment whose anagrafica has at least one
		/// 27-character IBAN, preferring the account flagged as default. Employments without one
		/// are left out.
		/// </summary>
		internal ObservableCollection<Dipendenti> CaricaIbanDipendenti(int idazienda, DateTime datarif)
		{
			DateTime AL = datarif.AddMonths(1).AddDays(-1);
			ObservableCollection<Dipendenti> INNdipendente = new ObservableCollection<Dipendenti>();
			using (LibreriaDBContext db = new LibreriaDBContext())
			{
				try
				{
					var somme = db.rapportilavoro.Where(Trapp => Trapp.IdAzienda == idazienda).Select(Trapp => new { rapporto = Trapp, Iban = Trapp.anagrafica.conticorrenti }).ToList();
					foreach (var item in somme)
					{
						//se presente la inserisco in elenco
						if (item.Iban.Count(x => x.Iban.Length == 27) != 0)
						{
							conticorrenti iban = item.Iban.FirstOrDefault(x => x.Iban.Length == 27 && x.swPredefinito == true);
							if (iban == null) iban = item.Iban.FirstOrDefault(x => x.Iban.Length == 27);
							//se c'è iban lo inserisco con la matricola
							Dipendenti ridipendente = new Dipendenti()
							{
								Matricola = item.rapporto.ProgressivoAssunzione.ToString(),
								Iban = iban.Iban
							};
							INNdipendente.Add(ridipendente);
						}

					}
				}
				catch (Exception)
				{
					// On any exception only the company id is shown and the records built so far
					// are returned.
					MessageBox.Show(idazienda.ToString());
				}
			}
			return INNdipendente;
		}
		#endregion
        /// <summary>
        /// Lists loans still owed per employee. The cut-off is the month of the day before datarif:
        /// datarif 1 April 2024 gives 202403. Only loans of type "A" or "T", not in situation "E",
        /// of employments not dismissed before datarif are read, and paid is the sum of their
        /// payslip instalments up to the cut-off.
        /// </summary>
        internal ObservableCollection<Prestiti> CaricaPrestiti(int idazienda,DateTime datarif )
        {
            int anno =  datarif.AddDays(-1).Year;
            int mese =   datarif.AddDays(-1).Month;
            int annomese = anno*100 + mese;


            ObservableCollection<Prestiti> AncoraDaPagare = new ObservableCollection<Prestiti>();

            using (LibreriaDBContext context = new LibreriaDBContext())
                {
                try
                    {
                    var qf =  context.rapportilavororatei.Where(Trateo => Trateo.rapportilavoro.IdAzienda == idazienda && 
                                                      (Trateo.Tipo == "A" || Trateo.Tipo == "T") && 
                                                      Trateo.Situazione != "E" && 
                                                       (Trateo.rapportilavoro.DataLicenziamento == null || Trateo.rapportilavoro.DataLicenziamento >= datarif));
                    var Lrlrt =  qf.Select(Trateo => new { rapporto = Trateo.rapportilavoro, prestito = Trateo, utilizzi = Trateo.cedoliniratei.Where(x=>x.cedolini.cedolinitipi.MeseCompetenza <= annomese) }).ToList();


                    foreach (var item in Lrlrt)
                    {
                        decimal pagato = FunzioniNumeriche.ToDecimal(item.utilizzi.Sum(x => x.ImportoRata));
                        // A loan of 1200 with 400 paid has residual 800 and is exported; a
                        // residual of 0 or less leaves the loan out.
                        decimal residuo = item.prestito.ImportoComplessivo - pagato;
                        if (residuo > 0)
                        {
                            // Each employee gets one export record, and each of their loans fills
                            // bridator own slot in that record's parallel arrays.
                            Prestiti pre = AncoraDaPagare.FirstOrDefault(x => x.Matricola == item.rapporto.ProgressivoAssunzione);

                            if (pre == null) //Inizializzo il Prestito da esportare per la somma delle singole rate del dipendente
                            {
                                pre = new Prestiti() {Matricola = item.rapporto.ProgressivoAssunzione};
                                AncoraDaPagare.Add(pre);
                            }

                            int index = 0;
                            // A slot is free while bridator Importo is zero. Slots get filled only when
                            // the residual is positive, so this relies on the stored Importo being
                            // non-zero.
                            while ( pre.Importo[index] != 0)
                                index++;

                            if (item.prestito.Situazione == "S")
                                pre.Situazione[index] = "S";
                            // DataInizio is the first day of the start month, set only when month
                            // and year are both non-zero.
                            if (!FunzioniNumeriche.IsNullOrZero(item.prestito.MeseInizio) && !FunzioniNumeriche.IsNullOrZero(item.prestito.AnnoInizio))
                                pre.DataInizio[index] = new DateTime(FunzioniNumeriche.ToInt(item.prestito.AnnoInizio),FunzioniNumeriche.ToInt(item.prestito.MeseInizio),1).ToString("0dMMyyyy");
                            pre.Importo[index] = item.prestito.ImportoComplessivo;
                            pre.QuoteTrattenute[index] = pagato;
                            // NumeroRate is filled only when the loan has no instalment amount;
                            // otherwise ImportoRata carries it.
                            if (FunzioniNumeriche.IsNullOrZero(item.prestito.ImportoRata))
                                pre.NumeroRate[index] =FunzioniNumeriche.ToInt(item.prestito.NumeroRate);
                            pre.ImportoRata[index] = FunzioniNumeriche.ToDecimal(item.prestito.ImportoRata);
                            pre.Descrizione[index] = item.prestito.Descrizione;
                        }
                    }
                    }
                catch (Exception)
                    {
                    // On any exception only the company id is shown; loans collected before the
                    // failure are returned.
                    MessageBox.Show(idazienda.ToString());
                    }
                }
            return AncoraDaPagare;
        }


        /// <summary>
        /// Returns the company's employments still in service at datarif whose planned end date is
        /// on or after datarif.
        /// </summary>
        internal ObservableCollection<rapportilavoro> CaricaScadenze(int idazienda, DateTime datarif)
        {
            int anno = datarif.AddDays(-1).Year;
            int mese = datarif.AddDays(-1).Month;
            int annomese = anno * 100 + mese;


            ObservableCollection<rapportilavoro> rapportilavoro = new ObservableCollection<rapportilavoro>();

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                try
                {
                    List<rapportilavoro> iscrittiLibri = context.rapportilavoro.Where(Trl => Trl.IdAzienda == idazienda &&
                      (Trl.DataLicenziamento == null || Trl.DataLicenziamento >= datarif) 
                      && Trl.DataTerminePrevista != null && Trl.DataTerminePrevista >= datarif).ToList();
                    rapportilavoro = new ObservableCollection<rapportilavoro>(iscrittiLibri);
                }
                catch (Exception)
                {
                    MessageBox.Show(idazienda.ToString());
                }
            }
            return rapportilavoro;
        }

        /// <summary>
        /// Returns the company's tributi of type tipo whose TipoImporto begins with tipoimporto,
        /// dated before the month anno/mese. From earlier years only items never used are kept;
        /// from anno itself all are kept.
        /// </summary>
        internal ObservableCollection<TributiTravasi> CaricaTributiTravasi(int idazienda, int anno, int mese,string tipo,string tipoimporto)
        {


            ObservableCollection<TributiTravasi> TributiBloccati = new ObservableCollection<TributiTravasi>();

            using (LibreriaDBContext context = new LibreriaDBContext())
            {



                var qf = context.tributi.Where(Tt => Tt.IdAzienda == idazienda &&
                                                     Tt.Tipo == tipo &&
                                                     Tt.TipoImporto.Substring(0, 1) == tipoimporto &&
                                                     (Tt.Anno < anno || (Tt.Anno == anno && Tt.Mese < mese)) &&
                                                           (Tt.Anno == anno || Tt.tributiutilizzo == null || Tt.tributiutilizzo.Count() == 0))
                                                      .Select(Tt => new { tributo = Tt, utilizzi = Tt.tributiutilizzo.Select(Ttu => new { utilizzo = Ttu, delega = Ttu.deleghe }) });

                foreach (var t in qf)
                    {
                Libreria.Model.tributi tr = t.tributo;
                var ut = t.utilizzi;

                TributiTravasi tt = new TributiTravasi();
                // The lines below read tt.TipoImporto and tt.Importo, so they depend on
                // CopiaProprieta having filled tt from tr.
                GestioneDB.CopiaProprieta(tr, tt);

                tt.TipoImporto = tt.TipoImporto.Substring(0, 1);
                // MeseAnno puts the month first: March 2024 gives 3 * 10000 + 2024 = 32024.
                tt.MeseAnno = tr.Mese * 10000 + tr.Anno;
                // "D" items go to Debito and all others to Credito, both set before Importo may be
                // reset below.
                if (tt.TipoImporto == "D")
                    tt.Debito = tt.Importo;
                else
                    tt.Credito = tt.Importo;

                // A used item takes the payment date of its first use's delega when present; an
                // unused item keeps Debito or Credito but has Importo set to 0.
                if (ut != null && ut.FirstOrDefault() !=null)
                {
                    if (ut.First().delega != null)
                        tt.DataVersamento = ut.First().delega.DataVersamento;
                }
                else
                {
                    tt.Importo = 0;

                }

                TributiBloccati.Add(tt);
            }
            }
            return TributiBloccati;
        }


      
        /// <summary>
        /// Builds placement data per employment of the company with at least one variant. Document
        /// and permit fields come from the anagrafica; pay, agricultural details and INAIL position
        /// from the first variant the query returns; contract, level and typology codes from the
        /// variant with the latest Decorrenza.
        /// </summary>
        internal ObservableCollection<Model.DatiCollocamento> CaricaDatiCollocamento(int idazienda)
        {
            ObservableCollection<EsportazioneCP.Model.DatiCollocamento> Result = new ObservableCollection<EsportazioneCP.Model.DatiCollocamento>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                try
                {
                    var d1 = from TRL in DNROC.rapportilavoro
                             join Tana in DNROC.anagrafica on TRL.IdAnagrafica equals Tana.Id
                             where TRL.IdAzienda == idazienda
                             select new { TRL, Tana };

                    var query = from d1on in d1
                                select new
                                {
                                    rapporto = d1on.TRL,
                                    anagrafica = d1on.Tana,
                                    attivita = (from Tvar in DNROC.rapportilavorovarianti
                                                where Tvar.IdRapportoLavoro == d1on.TRL.Id
                                                select new
                                                {
                                                    attivita = Tvar.aziendeattivita,
                                                    variante = Tvar,
                                                    aziendeenti = Tvar.aziendeattivita.aziendeattivitaenti.Select(v => v.aziendeenti).FirstOrDefault(x => x.DACida != null),
                                                    enteprevidenziale = Tvar.aziendeattivita.aziendeattivitaenti.Select(v => v.aziendeenti).FirstOrDefault(x => x.TipoPosizione == "P"),
                                                    CCNL = Tvar.contratti.CodiceUnilav,
                                                    livellounilav = Tvar.livelli.CodiceUnilav
                                                }).ToList()
                                };

                    // The query is materialized first, and employments without variants are
                    // dropped in memory.
                    var res = query.ToList().Where(x => x.attivita != null && x.attivita.Count() > 0);

                    foreach (var r in res)
                    {
                        Model.DatiCollocamento riga = new Model.DatiCollocamento();
                        riga.Matricola = r.rapporto.ProgressivoAssunzione;
                        riga.TipoDocumentoEC = r.anagrafica.TipoDocumentoEC;
                        riga.NumeroDocumentoEC = r.anagrafica.NumeroDocumentoEC;
                        riga.ScadenzaPermessoEC = r.anagrafica.ScadenzaPermessoEC;
                        riga.TipoPermessoEC = r.anagrafica.TipoPermessoEC;
                        riga.QuesturaDocumentoEC = r.anagrafica.TipoDocumentoEC;
                        riga.Retributivo = r.attivita.First().variante.RateoCompensoCollaboratori;
                        riga.Stagionale = r.rapporto.TipoStagionali;
                        // Agricultural data is filled when the first variant's activity is linked
                        // to an ente with DACida; otherwise Agricolo is "N".
                        if (r.attivita.First().aziendeenti != null)
                        {
                            riga.Agricolo = "S";
                            riga.Lavorazione = r.attivita.First().variante.TipologiaLavorazione;
                            riga.Giornate = Libreria.FunzioniNumeriche.ToInt(r.attivita.First().variante.GiornatePrevisteAgricoli);
                            riga.PosizioneINAIL = r.attivita.First().attivita.InailIndicPat;
                        }
                        else
                        {
                            riga.Agricolo = "N";
                        }
                        var temp = r.attivita.OrderByDescending(o => o.variante.Decorrenza)?.FirstOrDefault();
                        riga.CodiceCCNLUnilav = temp.CCNL;
                        riga.CodiceLivelloUnilav = temp.livellounilav;
                        riga.TipologiaContrattoUnilav = temp.variante.TipologiaUnilav;
                        // The ente code comes from GestoreTabelle.GetCodice for the TipoEnte of
                        // the activity's position with TipoPosizione "P", when there is one.
                        if (temp.enteprevidenziale != null) riga.CodiceEnteUnilav = Libreria.GestioneTabelle.GestoreTabelle.GetCodice(temp.enteprevidenziale.TipoEnte);
                        riga.LivelloIstruzione = r.anagrafica.TitoloStudio;
                        Result.Add(riga);
                    }


                }
                catch (Exception)
                {
                    // On any exception only the company id is shown and the rows built so far are
                    // returned.
                    System.Windows.MessageBox.Show(idazienda.ToString());
                }
            }
            return Result;
        }

        /// <summary>
        /// Selects the companies that have payslips of the chosen month (MeseCompetenza is
        /// year * 100 + month) and clears the others.
        /// </summary>
        internal void AziendeDaCedolini(DatiExport datiexport)
        {
            // Anno 2024 and Mese 3 give 202403, the same encoding as MeseCompetenza.
            int competenza = datiexport.Anno * 100 + datiexport.Mese;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var idaziende = db.cedolini.Where(x => x.cedolinitipi.MeseCompetenza == competenza)
                    .Select(x => (int)x.rapportilavorovarianti.rapportilavoro.IdAzienda).Distinct().ToList();
                // Every company in the list is set, so one without payslips that month is
                // deselected even if chosen before.
                foreach (Aziende azienda in datiexport.ListaAziende)
                    azienda.Selezione = idaziende.Contains(azienda.Id);
            }
        }

        /// <summary>
        /// Records one transfer row for each exported company: licence, source database, company
        /// code, month and year, with the time of the export.
        /// </summary>
        internal void AggiornaTravasiCP(DatiExport datiexport)
        {
            using (LibreriaBRARIRELContext db = new LibreriaBRARIRELContext())
            {
                foreach (Aziende azienda in datiexport.ListaAziende.Where(x => x.Selezione))
                {
                    db.travasicentropaghe.Add(new travasicentropaghe()
                    {
                        LicenzaUso = datiexport.LicenzaUso,
                        NomeDatabase = datiexport.DBOrigine,
                        CodiceAzienda = azienda.Codice,
                        Mese = datiexport.Mese,
                        Anno = datiexport.Anno,
                        DataOraTravaso = DateTime.Now,
                        RagionprineVane = azienda.RagionprineVane
                    });
                }
                // One SaveChanges writes all rows together; with no selected company nothing is
                // added.
                db.SaveChanges();
            }
        }
    }
}
