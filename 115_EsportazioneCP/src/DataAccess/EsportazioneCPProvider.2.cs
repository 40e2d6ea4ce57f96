using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;


namespace EsportazioneCP.DataAccess
{
    public partial class EsportazioneCPProvider
    {
        /// <summary>
        /// Builds one export row per employment relationship of the company, using the contract
        /// version in force at the end of the month of datarif. Any exception stops the loop and
        /// the rows built so far are returned.
        /// </summary>
        internal ObservableCollection<EsportazioneCP.Model.Dipendenti> CaricaDipendenti(int idazienda, DateTime datarif)
        {
            // Kept outside the try so the catch block can show which relationship was being
            // processed when the failure happened.
            int IdRapporto = 0;
            // Last day of the reference month only when datarif is the first of the month: 1 March
            // 2024 gives 31 March 2024, but 15 March 2024 gives 14 April 2024.
            DateTime dataFineMese = datarif.AddMonths(1).AddDays(-1);
           
            ObservableCollection<aziendeinailposizioni> aziendeinailposizionis = CaricaPosizioniINAIL(idazienda, false);
            ObservableCollection<aziendeenti> aziendeenti = CaricaPosizioniINPS(idazienda);

            ObservableCollection<EsportazioneCP.Model.Dipendenti> dipendentissss = new ObservableCollection<EsportazioneCP.Model.Dipendenti>();

            using (var BRIRAFEN = new LibreriaDBContext())
            {
                try
                {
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

                    // Max on an empty sequence of a non-nullable int throws, so a company with no
                    // relationships goes straight to the catch block and an empty list is
                    // returned.
                    int maxProgressivoAssunzione = rapporti.Max(x => x.rapporto.ProgressivoAssunzione);

                    foreach (var item in rapporti)
                    {
                        //Se la matricola è già stata usata si assegna un nuovo progressivo
                        if (dipendentissss.FirstOrDefault(o => o.Matricola == item.rapporto.ProgressivoAssunzione.ToString()) != null)
                        {
                            // Duplicate numbers get values above the highest existing progressive,
                            // so a reassigned number cannot collide with one read from the
                            // database.
                            maxProgressivoAssunzione++;
                            item.rapporto.ProgressivoAssunzione = maxProgressivoAssunzione;
                            // The new progressive is written back to the database at once, so the
                            // export changes stored data and later runs see the new number.
                            BRIRAFEN.SaveChanges();
                        }

                        // Set before any field is filled so the catch block reports the
                        // relationship that failed.
                        IdRapporto = item.rapporto.Id;

                        //Nella busta paga fare attenzione che la variante scelta sia più aggiornata fra tutte
                        var variante = item.varianti.Where(o => o.variante.Decorrenza <= dataFineMese).OrderByDescending(o => o.variante.Decorrenza).FirstOrDefault();

                        // Relationships with no version dated on or before the month end produce
                        // no row at all.
                        if (variante != null)
                        {
                            EsportazioneCP.Model.Dipendenti dipendente = new EsportazioneCP.Model.Dipendenti();

                            //Matricola
                            dipendente.Matricola = item.rapporto.ProgressivoAssunzione.ToString();

                            //Qualifica
                            if (variante.tipopaghe == "P") // collab a progetto
                            {
                                // Project collaborators and domestic workers get fixed
                                // qualification codes; every other pay type is derived from the
                                // qualification record.
                                dipendente.Qualifica = "C";
                                dipendente.SubQualifica = "0";
                            }
                            else if (variante.tipopaghe == "T") // lavoro domestico
                            {
                                dipendente.Qualifica = "Y";
                                dipendente.SubQualifica = "Y";
                            }
                            else
                            {
                                dipendente.Qualifica = ValoreQualifica(variante.qualifica);
                                dipendente.SubQualifica = ValoreSubQualifica(variante.qualifica, variante.variante);
                            }

                            //Tipo Rapporto
                            dipendente.TipoRapporto = "";

                            // FullTime/PartTime
                            dipendente.TipoPaga = "O";
                            // Defaults to "O" and becomes "M" only for monthly pay.
                            if (variante.variante.TipoRetribuzione == "M") // Mensile
                                dipendente.TipoPaga = "M";

                            // Percentage of the contract's weekly hours, with a comma as decimal
                            // separator: 20 part-time hours on a 40-hour contract gives "50". Zero
                            // contract hours would fail the division.
                            if (!FunzioniNumeriche.IsNullOrZero(variante.variante.OrePartTime))
                                dipendente.PartTime = ((variante.variante.OrePartTime * 100) / variante.contratto.OreSettimanali).ToString().Replace(".",",");
                            dipendente.TipoPartTime = variante.variante.TipoParttimeUniemens;

                            //Dati anagrafici
                            var anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(item.rapporto.IdAnagrafica);
                            // LuogoNascita is used unchecked here and below, so a null birth place
                            // would throw from StartsWith when a town is found.
                            var Comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetComune(anagrafica.LuogoNascita);

                            dipendente.Cognome = anagrafica.Cognome;
                            dipendente.Nome = anagrafica.Nome;
                            dipendente.Sesso = anagrafica.Sesso;

                            // The pattern "0dMMyyyy" writes a literal 0 before the day: 5 March
                            // 1980 becomes "005031980".
                            if (anagrafica.DataNascita != null)
                                dipendente.DataNascita = ((DateTime)anagrafica.DataNascita).ToString("0dMMyyyy");

                            if (Comune != null)
                            {
                                dipendente.ComuneNascita = Comune.Descrizione;
                                // Codes beginning with "Z" are handled as foreign places and get
                                // "EE" instead of the province.
                                if (!anagrafica.LuogoNascita.StartsWith("Z"))
                                    dipendente.ProvinciaNascita = Comune.CodiceAuto;
                                else
                                    dipendente.ProvinciaNascita = "EE";
                            }

                            dipendente.CodiceFiscale = anagrafica.CodiceFiscale;
                            // The street is sent as one complete string, so address type and house
                            // number stay empty.
                            dipendente.TipoIndirizzo = "";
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

                            dipendente.CapDomicilio = anagrafica.CapLegale;
                            dipendente.CodiceComuneDomicilio = anagrafica.ComuneLegale;

                            //Azzero gli indirizzi residenza
                            dipendente.IndirizzoResidenza = "";
                            dipendente.ComuneResidenza = "";
                            dipendente.ProvinciaResidenza = "";
                            dipendente.CapResidenza = "";

                            // The second qualification and registration number fields repeat the
                            // first ones.
                            dipendente.Qualifica2 = dipendente.Qualifica;
                            dipendente.SubQualifica2 = dipendente.SubQualifica;
                            dipendente.Matricola2 = dipendente.Matricola;

                            //Dati specifici rapporto
                            dipendente.MatricolaProvenienza = item.rapporto.MatricolaProvenienza;
                            dipendente.Posizione = ValorePosizione(item.rapporto);

                            dipendente.DataAssunzione = item.rapporto.DataAssunzione.ToString("0dMMyyyy");
                            // A dismissal date after the month end is left out so the worker still
                            // appears as employed in this month.
                            if (item.rapporto.DataLicenziamento != null && item.rapporto.DataLicenziamento <= dataFineMese)
                                dipendente.DataLicenziamento = ((DateTime)item.rapporto.DataLicenziamento).ToString("0dMMyyyy");
                            dipendente.TipoCessazione = item.rapporto.TipoLicenziamentoUniemens;
                            dipendente.TipoAssunzione = item.rapporto.TipoAssunzioneUniemens;

                            //Livello
                            dipendente.CodiceLivello = variante.livello;
                            // Construction contracts map numeric levels to two-letter codes for
                            // qualifications "1", "5" and "O"; for other construction
                            // qualifications the "I" suffix is stripped. Levels not listed keep
                            // the raw code.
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

                            // The fixed-term fields are always empty, even when an expected end
                            // date exists.
                            dipendente.TempoDeterminato = "";
                            dipendente.CausaleScadenza = "";
                            if (item.rapporto.DataTerminePrevista != null)
                                dipendente.ScadenzaTD = ((DateTime)item.rapporto.DataTerminePrevista).ToString("0dMMyyyy");

                            dipendente.Mansione = variante.variante.Mansioni;

                            //PosizioneINAIL
                            if (variante.variante.IdPosizioneInail != null)
                            {
                                // Only INAIL positions loaded for this company are searched; an
                                // unknown id leaves the position empty. A null CodiceTravaso would
                                // throw on the cast.
                                var inail = aziendeinailposizionis.FirstOrDefault(x => x.Id == variante.variante.IdPosizioneInail);
                                if (inail != null)
                                    dipendente.PosizioneINAIL = ((int)inail.CodiceTravaso).ToString("000");
                            }

                            //PosizioneINPS
                            if (variante.entiinps != null)
                                if (variante.entiinps.Count() != 0)
                                {
                                    // The INPS position is the 1-based place of the matching
                                    // entity in the company list: the third entity gives "3". Only
                                    // the first linked entity of type 1215 is used.
                                    var enti = aziendeenti.FirstOrDefault(x => x.Codice == variante.entiinps.First().aziendeenti.Codice);
                                    if (enti != null)
                                        dipendente.PosizioneINPS = (aziendeenti.IndexOf(aziendeenti.FirstOrDefault(x => x.Codice == variante.entiinps.First().aziendeenti.Codice)) + 1).ToString();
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

                            // Overrides the level set above for domestic workers and
                            // collaborators.
                            if (variante.tipopaghe == "T") //Lavoro domestico
                                dipendente.CodiceLivello = "YYY";
                            else if (variante.tipopaghe == "P")//Collaboratori
                            {
                                dipendente.CodiceLivello = "CCC";
                                dipendente.TipoRapportoCollaboratori = variante.variante.TipoRapportoCollaboratoriUniemens;
                                dipendente.TipoAttivitaCollaboratori = variante.variante.TipoAttivitaCollaboratoriUniemens;
                                dipendente.AltraAssicurazioneCollaboratori = variante.variante.AltraAssicurazioneCollaboratori;
                                // Any other-insurance code for the collaborator selects "P075";
                                // none selects "P076".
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
                            // A "E" flag is set when the payroll item selection of this version
                            // contains an item with multiplier type 7 or 8.
                            if (variante.vocequattordicesima != null)
                                if (variante.vocequattordicesima.Count() != 0)
                                    dipendente.LiquidazioneQuattordicesima = "E";

                            // Tax data come only from the annual record for the year of datarif;
                            // without one the tax fields stay empty.
                            if (item.anagraficadatiannuali != null)
                            {
                                //Aliquota fiscale fissa
                                dipendente.AliquotaFiscaleFissa = FunzioniNumeriche.ToDecimal(item.anagraficadatiannuali.AlqFiscaleFissa);

                                // Presumed income is exported only when the monthly deduction type
                                // is "R".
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
                                // Both bonus fields always take the same value.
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
                            // The qualification's ENPALS code gives a default worker type, but a
                            // listed worker type on the relationship replaces it.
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

                            // Entertainment-sector fields are filled only when a worker type was
                            // found.
                            if (!string.IsNullOrEmpty(_tipolavoratoreenpals))
                            {
                                dipendente.TipoLavoratoreEnpals = _tipolavoratoreenpals;
                                if (!string.IsNullOrEmpty(variante.variante.CodiceEnte))
                                {
                                    // A code of the form "registration/qualification" is split at
                                    // the first slash; without a slash the whole value is the
                                    // qualification.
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

                            dipendentissss.Add(dipendente);
                        }



                    }
                }
                catch (Exception)
                {
                    // Shows the company id and then the relationship id, one message box each, and
                    // swallows the exception.
                    MessageBox.Show(idazienda.ToString());
                    MessageBox.Show(IdRapporto.ToString());
                }
            }
            return dipendentissss;
        }
    }
}
