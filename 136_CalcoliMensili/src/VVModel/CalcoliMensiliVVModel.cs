/*
 * Finds or creates the per-employee entry of the monthly contribution declaration for the position
 * being calculated, using one payslip at a time. IdentificaUniemens derives three qualification
 * codes and a contribution type from the payslip's qualification, variant and employment data. It
 * combines them with the tax code as a lookup key into PosizioneCalcolo.Dipendenti. Shared state
 * is read and written throughout: the current year and month, the current activity, the position's
 * employee and union lists, and the accounting summaries fed through ProspettoContabileAggiungi.
 * Because entries persist across calls, the final content depends on the order in which payslips
 * arrive.
 */
using CalcoliMensili.Model;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPaghe;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using Varie = LibreriaPaghe.Varie;

namespace CalcoliMensili.VVModel
{


    public partial class CalcoliMensiliVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Maps one payslip to bridator monthly declaration entry for this position. Returns null when
        /// the qualification has no insurance code. Payslips that share tax code, the three
        /// qualification codes and contribution type are merged into one entry, and only hire and
        /// leave dates are revised on later payslips.
        /// </summary>
        private Uniemensdipendenti IdentificaUniemens(Cedolini cedolino, string codicecomune, bool swverificaincentivi)
        {
            // Scale factor that turns hours and percentages into integer hundredths, so that 40
            // weekly hours are stored as 4000 and 62.5% as 6250.
            int moltiplicatore = 100;
            bool swnuovotrattamento = false;
            // True from month 12 of 2021 onwards. It chooses the contract code source further
            // down: CodiceCNEL when set, otherwise Codiceccnl cut to three characters.
            if (AnnoCorrente > 2021 || (AnnoCorrente == 2021 && MeseCorrente == 12)) swnuovotrattamento = true;

            string qualifica1 = cedolino.Qualifica.QualificaAssicurativa; //segna la qualifica nel modulo dew formazione del codice di base
            // Without an insurance qualification the payslip gets no entry, and the incentive and
            // union steps below are skipped too.
            if (string.IsNullOrEmpty(qualifica1)) return null;
            string qualifica2 = string.Empty;
            string qualifica3 = string.Empty;
            string tipocontribuzione = string.Empty;
            string tipoindennitrattamento = "0";

            bool swqualificaparticolare = false;
            // For the qualifications listed here, qualifica2, qualifica3 and tipocontribuzione
            // stay empty. Such payslips are therefore merged by tax code and qualifica1 alone.
            switch (cedolino.Qualifica.QualificaAssicurativa)
            {
                case "A":
                case "B":
                case "Z":
                    swqualificaparticolare = true;
                    break;
            }

            if (!swqualificaparticolare)
            {
                qualifica2 = "F";
                // The default code "F" is replaced only when part-time hours are set and the
                // contribution type is neither G0 nor H0. The variant's own part-time code is
                // used, falling back to "P" when that is blank.
                if (!(cedolino.Variante.OrePartTime.IsNullOrZero() || cedolino.Qualifica.TipoContribuzione == "G0" || cedolino.Qualifica.TipoContribuzione == "H0"))
                {
                    qualifica2 = cedolino.Variante.TipoParttimeUniemens;
                    if (string.IsNullOrEmpty(qualifica2)) qualifica2 = "P";
                }

                qualifica3 = "I";

                tipocontribuzione = cedolino.Qualifica.TipoContribuzione;
                // Null becomes empty and is then padded, so an empty type becomes "00". This keeps
                // the Substring(0, 1) at the switch below from failing on a missing value.
                if (string.IsNullOrEmpty(tipocontribuzione)) tipocontribuzione = string.Empty;
                if (tipocontribuzione.Length < 2) tipocontribuzione = tipocontribuzione.PadLeft(2, '0');

                //E' indeterminato a tempo ( cioè se ha una data di termine prevista allora tempo determinato)
                if (!cedolino.Rapporto.DataTerminePrevista.IsNullOrZero())
                {
                    qualifica3 = "D";
                }

                if (cedolino.Variante.TipologiaUnilav == "A.02.00") { qualifica3 = "D"; }
                if (cedolino.Variante.TipologiaUnilav == "B.02.00") { qualifica3 = "D"; }
                if (cedolino.Variante.TipologiaUnilav == "A.02.01") { qualifica3 = "D"; }

                // Apprentices are forced back to "I" here. The contribution-type switches that
                // follow run later and can still set "D" again.
                if (Varie.swApprendista(cedolino.Qualifica.QualificaAssicurativa)) qualifica3 = "I";

                //Inserisce i tipi per il part time idennità di malattia
                if (!cedolino.Variante.IdIntegrazione.IsNullOrZero())
                {
                    tipoindennitrattamento = "2";
                    if (cedolino.Qualifica.TipoMalattia == "O" || cedolino.Qualifica.TipoMalattia == "I") tipoindennitrattamento = "1";
                    if (cedolino.Qualifica.TipoMalattia == "N" || cedolino.Qualifica.TipoMalattia == "M") tipoindennitrattamento = "";
                }

                // These checks come after the apprentice override, so the listed contribution
                // types, and any type starting with a letter from A to F, always end with
                // qualifica3 "D".
                switch (tipocontribuzione)
                {
                    case "53":
                    case "54":
                    case "65":
                    case "76":
                        qualifica3 = "D";
                        break;
                }

                switch (tipocontribuzione.Substring(0, 1).ToUpper())
                {
                    case "A":
                    case "B":
                    case "C":
                    case "D":
                    case "E":
                    case "F":
                        qualifica3 = "D";
                        break;
                }

                // For apprentices the contribution type is rebuilt from scratch, discarding the
                // value read from the qualification.
                if (qualifica1 == "5") //apprendistato
                {
                    if (AnnoCorrente > 2012)
                    {
                        //se è exstracomunitario e tipo alq !=7 e 8 allora JIA o JIA6
                        //se è exstracomunitario e tipo alq = 7 o 8 allora YIA o YIA6
                        //se no mette alq diversa da 7 o 8 allora J1 J2 J3 J4 J6 oppurenel caso di FONdo minatori K1 K2 K3 K4
                        tipocontribuzione = "J";
                        if (!string.IsNullOrEmpty(cedolino.Variante.TipoAgevolazioneApprendistato) && cedolino.Variante.TipoAgevolazioneApprendistato.StartsWith("Z")) tipocontribuzione = "Z";
                        if (!string.IsNullOrEmpty(cedolino.Qualifica.TipoContribuzione) && cedolino.Qualifica.TipoContribuzione.StartsWith("Z")) tipocontribuzione = "Z";
                        if (cedolino.Variante.swFondoMinatori == true) tipocontribuzione = "K";
                        if (cedolino.Variante.TipoApprendistato == "D") tipocontribuzione = "D";
                        // "Y" replaces only a plain "J". The contribution rate must be at most 9
                        // and the apprentice rate type must be "1" or "2".
                        if (cedolino.Variante.TipoApprendistato == "A" && tipocontribuzione == "J" && cedolino.Piede.AliquotaContributoInps <= 9 &&
                            (cedolino.TipoAlqApprendista == "1" || cedolino.TipoAlqApprendista == "2")) tipocontribuzione = "Y";
                        // The apprentice rate type is appended as a suffix, e.g. "J" with
                        // TipoAlqApprendista "2" gives "J2", and "K" with "4" gives "K4".
                        tipocontribuzione = tipocontribuzione + cedolino.TipoAlqApprendista;
                    }
                    else
                    {
                        // Before 2013 the prefix is the apprenticeship type, or "D" when that is
                        // empty. The suffix is the rate type, or "0" when that is empty. A rate
                        // type of "6" always gives "J6".
                        if (cedolino.TipoAlqApprendista == "6") tipocontribuzione = "J6"; else tipocontribuzione = (string.IsNullOrEmpty(cedolino.Variante.TipoApprendistato) ? "D" : cedolino.Variante.TipoApprendistato) + (string.IsNullOrEmpty(cedolino.TipoAlqApprendista) ? "0" : cedolino.TipoAlqApprendista);
                    }

                }

                // Combined with the earlier rule that sets "D" for tipology A.02.01, from 2013 on
                // that tipology ends up as "A", unless a later step changes it.
                if (AnnoCorrente >= 2013 && qualifica3 == "D" && cedolino.Variante.TipologiaUnilav == "A.02.01")
                {
                    qualifica3 = "A";
                }

                //Modificato nel 2011 al fine di ereditare un valore impostato manualmente anche se non mettere per nessuna ragione nessun dato
                if (!string.IsNullOrEmpty(cedolino.Rapporto.TipoStagionali))
                {
                    // A seasonal type set on the employment relationship overrides every
                    // qualifica3 computed above.
                    qualifica3 = cedolino.Rapporto.TipoStagionali;
                }
            }

            // Payslips of the same person that produce the same codes and contribution type land
            // on one entry. Different codes give separate entries for the same tax code.
            Uniemensdipendenti p = PosizioneCalcolo.Dipendenti.FirstOrDefault(x => x.CodiceFiscale == cedolino.Anagrafica.CodiceFiscale && x.Qualifica1 == qualifica1 && x.Qualifica2 == qualifica2 && x.Qualifica3 == qualifica3 && x.TipoContribuzione == tipocontribuzione);
            if (p == null)
            {
                // First payslip for this key: the entry is fully built here and added to the
                // position at the end of this block.
                p = new Uniemensdipendenti
                {
                    Mese = Convert.ToByte(MeseCorrente),
                    Anno = Convert.ToInt16(AnnoCorrente),
                    IdAziendeEnti = Convert.ToInt16(PosizioneCalcolo.Posizione.Id),
                    CodiceFiscale = cedolino.Anagrafica.CodiceFiscale,
                    Qualifica1 = qualifica1,
                    Qualifica2 = qualifica2,
                    Qualifica3 = qualifica3,
                    QualProf = cedolino.Variante.CP2011,
                    TipoContribuzione = tipocontribuzione,
                    Imponibile = 0,
                    TipoRetrMal = tipoindennitrattamento
                };
                // All child collections start empty so later steps of the monthly calculation can
                // add to them without null checks.
                p.Tags = new ObservableCollection<Uniemenstag>();
                p.MesePrecedente = new ObservableCollection<Uniemensmeseprec>();
                p.Variazioni = new ObservableCollection<Uniemensvariazioni>();
                p.Settimane = new ObservableCollection<Uniemenssettimane>();
                p.CigPregressa = new ObservableCollection<Uniemenscig>();
                p.Autorizzazioni = new ObservableCollection<Uniemensautorizcig>();
                p.SettimaneEmens = new ObservableCollection<SettimaneEmens>();
                p.InfoAgg = new ObservableCollection<Uniemensinfoagg>();
                p.PresenzeEmens = new ObservableCollection<PresenzeEmens>();
                p.UniemensGiorno = new ObservableCollection<Uniemensgiorno>();
                p.Uniemensdifferenzeaccredito = new ObservableCollection<Uniemensdifferenzeaccredito>();

                p.CodiceComune = codicecomune;

                if (!string.IsNullOrEmpty(cedolino.Rapporto.CodiceFiscaleDecuius)) p.swErede = true;

                if (AnnoCorrente > 2012)
                {
                    // The apprenticeship type "A", "B" or "C" is also written back onto the
                    // payslip's relationship as "P" plus the letter. The assignment of
                    // TipoLavoratore below reads that relationship value, so this must run first.
                    if (Varie.swApprendista(cedolino.Qualifica.QualificaAssicurativa) && !string.IsNullOrEmpty(cedolino.Variante.TipoApprendistato))
                    {
                        switch (cedolino.Variante.TipoApprendistato)
                        {
                            case "A":
                            case "B":
                            case "C":
                                p.TipoApprendistato = "APP" + cedolino.Variante.TipoApprendistato;
                                cedolino.Rapporto.TipoLavoratoreUniemens = "P" + cedolino.Variante.TipoApprendistato;
                                break;
                        }
                    }
                }

                // Empty, "000" and "Z000" citizenship leave the field unset. A three-character
                // value is used as it stands. Otherwise "Z999" maps to "999" and any other value
                // is resolved through ListaComuni by cadastral code, formatting the ISTAT code as
                // three digits.
                if (!string.IsNullOrEmpty(cedolino.Anagrafica.Cittadinanza) && cedolino.Anagrafica.Cittadinanza != "000" && cedolino.Anagrafica.Cittadinanza != "Z000")
                {
                    if (cedolino.Anagrafica.Cittadinanza.Length == 3) //Il codice istat completo
                    {
                        p.Cittadinanza = cedolino.Anagrafica.Cittadinanza;

                        provider.correggicittadinanza(cedolino.Anagrafica);
                    }
                    else
                    {
                        if (cedolino.Anagrafica.Cittadinanza == "Z999") p.Cittadinanza = "999"; else p.Cittadinanza = ListaComuni.FirstOrDefault(x => x.CodiceCatastale == cedolino.Anagrafica.Cittadinanza).CodiceIstat.ToString("000");
                    }
                }

                if (swnuovotrattamento == true)
                {
                    p.CodiceContratto = cedolino.Contratto.CodiceCNEL;
                }
                else
                {
                    p.CodiceContratto = cedolino.Contratto.Codiceccnl;
                    if (!string.IsNullOrEmpty(p.CodiceContratto) && p.CodiceContratto.Length > 3) p.CodiceContratto = p.CodiceContratto.Substring(0, 3);
                }
                // The variant's weekly hours win when set and non-zero, otherwise the contract's
                // are used. Either way they are scaled by 100, e.g. 38.5 hours gives 3850.
                if (cedolino.Variante.OreSettimanali != null && cedolino.Variante.OreSettimanali != 0)
                {
                    p.OrarioContrattuale = (short)(cedolino.Variante.OreSettimanali * moltiplicatore);
                }
                else
                {
                    p.OrarioContrattuale = (short)(cedolino.Contratto.OreSettimanali * moltiplicatore);
                }

                // Percentages under 100 are stored in hundredths, e.g. 75 becomes 7500. A
                // full-time 100% leaves both fields unset.
                if (cedolino.PercentualePartTime < moltiplicatore)
                {
                    p.PercPartTime = (short)((decimal)cedolino.PercentualePartTime * moltiplicatore);
                    p.PercPartTimeMese = (short)((decimal)cedolino.PercentualePartTime * moltiplicatore);
                }

                if (!cedolino.Variante.OrePartTime.IsNullOrZero())
                {
                    // For part-time types other than "P", the yearly percentage is recomputed from
                    // hours. For example, 20 part-time hours over 40 full hours gives 50.00,
                    // stored as 5000. The monthly percentage still comes from the payslip.
                    if (!string.IsNullOrEmpty(cedolino.Variante.TipoParttimeUniemens) && cedolino.Variante.TipoParttimeUniemens != "P")
                    {
                        decimal orefisse = cedolino.Variante.OreSettimanali.IsNullOrZero() ? cedolino.Contratto.OreSettimanali.Value : cedolino.Variante.OreSettimanali.Value;
                        decimal perc = Math.Round((decimal)cedolino.Variante.OrePartTime * 100 / orefisse, 2);
                        p.PercPartTime = (short)(perc * 100);
                        p.PercPartTimeMese = (short)(cedolino.PercentualePartTime * moltiplicatore);
                    }
                }

                // The number of monthly payments is stored in thousandths, so 13 becomes 13000.
                // Construction contracts with sickness type "O" are fixed at 12000.
                p.NumeroMensilita = (short)(cedolino.Contratto.NumeroMensilita * 1000);
                if (cedolino.Contratto.swEdilizia == true && cedolino.Qualifica.TipoMalattia == "O") p.NumeroMensilita = (short)(12 * 1000);

                //Inserimento data di assunzione
                if (cedolino.Rapporto.DataAssunzione.Month == MeseCorrente && cedolino.Rapporto.DataAssunzione.Year == AnnoCorrente || (InfoGlobali.DatabaseCorrente == "BELVONIA" && AziendaCorrente.Codice == 70 && !string.IsNullOrWhiteSpace(cedolino.Rapporto.MatricolaProvenienza) && MeseCorrente == 8 && AnnoCorrente == 2016))
                {
                    p.DataAssunzione = cedolino.Rapporto.DataAssunzione;
                    p.TipoAssunzione = cedolino.Rapporto.TipoAssunzioneUniemens;
                    p.MatricolaProvenienza = cedolino.Rapporto.MatricolaProvenienza;
                }

                //Cessazione doppia nel caso in cui la cessazione possa avvenire più di una volta
                if (cedolino.Rapporto.DataLicenziamento != null && cedolino.Rapporto.DataLicenziamento.Value.Month == MeseCorrente && cedolino.Rapporto.DataLicenziamento.Value.Year == AnnoCorrente)
                {
                    p.DataCessazione = cedolino.Rapporto.DataLicenziamento;
                    p.TipoCessazione = cedolino.Rapporto.TipoLicenziamentoUniemens;
                }
                p.DataRientroMaternita = cedolino.Rapporto.DataRientroMaternita;

                // For activities with payroll type "E", a cessation without a type defaults to
                // "1C".
                if (AttivitaCorrente.TipoPaghe == "E" && !p.DataCessazione.IsNullOrZero() && string.IsNullOrEmpty(p.TipoCessazione)) p.TipoCessazione = "1C";
                p.TipoLavoratore = cedolino.Rapporto.TipoLavoratoreUniemens;

                if (p.TipoLavoratore == "PM")
                {
                    // For worker type "PM", the daily pay is copied and the individual contract
                    // flag is set to "N". The landing day is taken from the dismissal date only
                    // when a cessation was set above.
                    p.PMRetribmedia = (int?)cedolino.RetribuzioneGiornaliera;
                    p.PMContrattoIndividualeAziendale = "N";
                    if (!p.DataCessazione.IsNullOrZero()) p.PMGiornoSbarco = (byte)cedolino.Rapporto.DataLicenziamento.Value.Day;
                }

                p.TipoLavoratoreStatistico = cedolino.Rapporto.TipoLavoratoreStatisticoUniemens;

                if (cedolino.Piede != null) //Può essere nullo di lunga nel caso di cedolini storici proventi dalle ore
                {
                    // When no statistical type is set and the Piede taxable amount is null or
                    // zero, "NR00" is used. If the employee's dismissal is before the first of the
                    // current month, the next line turns this into "NFOR".
                    if (string.IsNullOrEmpty(p.TipoLavoratoreStatistico) && (cedolino.Piede.ImponibilprineVane == null || cedolino.Piede.ImponibilprineVane == default(decimal)))
                        p.TipoLavoratoreStatistico = "NR00";
                }

                if (p.TipoLavoratoreStatistico == "NR00" && !cedolino.Rapporto.DataLicenziamento.IsNullOrZero() && cedolino.Rapporto.DataLicenziamento < new DateTime(AnnoCorrente, MeseCorrente, 1)) p.TipoLavoratoreStatistico = "NFOR";

                p.TipoPaga = cedolino.Variante.TipoRetribuzione;
                //Per il metodo telematico il tipo provvigione non viene inviato fasamo rientare sulla valorialzione a ore
                if (p.TipoPaga == "O") p.TipoPaga = "H";

                p.DivisoreOrarioContrattuale = (byte)cedolino.Contratto.DivisoreOrario;

                // A non-zero value of contractual hours on the variant replaces the contract's
                // hourly divisor.
                if (cedolino.Variante.OreContrattuali != null && (int?)cedolino.Variante.OreContrattuali != 0) p.DivisoreOrarioContrattuale = (byte)cedolino.Variante.OreContrattuali.Value;

                p.swRegimePost95 = true;

                //Mette l'orario medio giornaliero che non è sempre uguale all'orario contrattuale a causa di part timer particolari
                if (!cedolino.OrarioGiornalieroMedioContrattuale.IsNullOrZero()) p.OrarioGiornalieroMedioContrattuale = (short)(cedolino.OrarioGiornalieroMedioContrattuale.Value * 100);

                p.TipoApplCongedoParOre = "N";

                //Questa informazione la prelevo dalle informazioni generali della pagina INAIL - Tenendo conto delle unità operative e unità produttive che sono le stesse se una è prese le prendo entrambe altrimenti si a unianno se valorizzati entrambi
                if (!AttivitaCorrente.UnitaOperativa.IsNullOrZero()) p.UnitaOperativa = AttivitaCorrente.UnitaOperativa;
                if (!AttivitaCorrente.UnitaProduttiva.IsNullOrZero()) p.UnitaProduttiva = AttivitaCorrente.UnitaProduttiva;

                if (!cedolino.AziendeAppaltoUnitaOperativa.IsNullOrZero()) p.UnitaOperativa = cedolino.AziendeAppaltoUnitaOperativa;
                if (!cedolino.AziendeAppaltoUnitaProduttiva.IsNullOrZero()) p.UnitaProduttiva = cedolino.AziendeAppaltoUnitaProduttiva;

                // Adding the entry here is what lets later payslips with the same key reach the
                // else branch instead of creating a duplicate.
                PosizioneCalcolo.Dipendenti.Add(p);
            }
            else
            {
                //In questa parte posso modificare le date di assunzione e di cessazione nel caso in cui il dipendente sia presente due volte - Da migliorare per i cambi di rapporto
                if (!p.DataAssunzione.IsNullOrZero())
                {
                    if (cedolino.Rapporto.DataAssunzione <= p.DataAssunzione)
                    {
                        if (cedolino.Rapporto.DataAssunzione.Month == MeseCorrente && cedolino.Rapporto.DataAssunzione.Year == AnnoCorrente)
                        {
                            p.DataAssunzione = cedolino.Rapporto.DataAssunzione;
                            p.TipoAssunzione = cedolino.Rapporto.TipoAssunzioneUniemens;
                            p.MatricolaProvenienza = cedolino.Rapporto.MatricolaProvenienza;
                        }
                        else
                        {
                            p.DataAssunzione = null;
                            p.TipoAssunzione = string.Empty;
                            p.MatricolaProvenienza = string.Empty;
                        }
                    }
                }

                // An existing cessation survives only if this payslip has a dismissal date on or
                // after it and within the current month, in which case it is updated. A missing or
                // earlier date, or one outside the month, clears the cessation.
                if (!p.DataCessazione.IsNullOrZero())
                {
                    //Cessazione doppia nel caso in cui la cessazione possa avvenire più di una volta
                    bool swblocca = false;
                    if (!cedolino.Rapporto.DataLicenziamento.IsNullOrZero() && cedolino.Rapporto.DataLicenziamento >= p.DataCessazione)
                    {

                        if (cedolino.Rapporto.DataLicenziamento.Value.Month == MeseCorrente && cedolino.Rapporto.DataLicenziamento.Value.Year == AnnoCorrente)
                        {
                            p.DataCessazione = cedolino.Rapporto.DataLicenziamento;
                            p.TipoCessazione = cedolino.Rapporto.TipoLicenziamentoUniemens;
                        }
                        else swblocca = true;
                    }
                    else
                    {
                        swblocca = true;
                    }

                    if (swblocca == true)
                    {
                        p.DataCessazione = null;
                        p.TipoCessazione = string.Empty;
                    }
                }
            }

            if (swverificaincentivi == true)
            {
                #region Gestione prima istanza incentivi
                // Incentives are considered for ordinary payslips ("O"), or for types that
                // swIncentivoOccupazione accepts, but never for "ELAM".
                if (cedolino.TipoCedolino != null && (cedolino.TipoCedolino.Tipo == "O" || swIncentivoOccupazione(cedolino.Rapporto.IncentivoTipo)) && cedolino.Rapporto.IncentivoTipo != "ELAM")
                {
                    if (!cedolino.Rapporto.IncentivoDecorrenza.IsNullOrZero() && !cedolino.Rapporto.IncentivoScadenza.IsNullOrZero())
                    {
                        // Dates are stored as a month-year number. Padded to six digits and
                        // reordered, a value of 52024 becomes "052024" and then 202405. That makes
                        // it comparable with meseannocorrente, which is year times 100 plus month.
                        string anno1 = cedolino.Rapporto.IncentivoDecorrenza.Value.ToString("000000");
                        int meseanno1 = Convert.ToInt32(anno1.Substring(2, 4) + anno1.Substring(0, 2));

                        string anno2 = cedolino.Rapporto.IncentivoScadenza.Value.ToString("000000");
                        int meseanno2 = Convert.ToInt32(anno2.Substring(2, 4) + anno2.Substring(0, 2));
                        int meseannocorrente = AnnoCorrente * 100 + MeseCorrente;

                        // The payslip qualifies when the current month lies within the start and
                        // end range, or for type "TURI" with competence month 202207. It also
                        // requires that swincentivo1 has not been set by an earlier payslip.
                        if (((meseannocorrente >= meseanno1 && meseannocorrente <= meseanno2) || (cedolino.Rapporto.IncentivoTipo == "TURI" && cedolino.TipoCedolino.MeseCompetenza == 202207)) && p.swincentivo1 == false)
                        {
                            p.IncentivoTipo = cedolino.Rapporto.IncentivoTipo;
                            p.IncentivoCodiceEnte = cedolino.Rapporto.IncentivoCodiceEnte;
                            if (!swIncentivoOccupazione(cedolino.Rapporto.IncentivoTipo))
                            {
                                // The monthly amount goes into the current accounting summary only
                                // for types that swIncentivoOccupazione rejects.
                                p.IncentivoImporto = cedolino.Rapporto.IncentivoImporto;
                                ProspettoContabileAggiungi(prospettocorrente, "CI", 11, false, cedolino.Rapporto.IncentivoImporto);
                            }

                            // swincentivo1 is set only in this branch, which covers the start
                            // month on an ordinary payslip or the "TURI" case. Arrears are then
                            // booked once, into the summary returned by
                            // IdentificaProspettiContabiliOrdinario, with code 2 or 11 depending
                            // on the incentive type.
                            if (meseannocorrente == meseanno1 && cedolino.TipoCedolino.Tipo == "O" || (cedolino.Rapporto.IncentivoTipo == "TURI" && cedolino.TipoCedolino.MeseCompetenza == 202207)) //Quindi valorizza solo il mese correlato alla decorrenza
                            {
                                p.swincentivo1 = true;
                                Prospetticontabili ppincentivi = IdentificaProspettiContabiliOrdinario(cedolino);
                                p.IncentivoArretrati = cedolino.Rapporto.IncentivoArretrati;

                                if (swIncentivoOccupazione(cedolino.Rapporto.IncentivoTipo)) ProspettoContabileAggiungi(ppincentivi, "CI", 2, false, cedolino.Rapporto.IncentivoArretrati); else ProspettoContabileAggiungi(ppincentivi, "CI", 11, false, cedolino.Rapporto.IncentivoArretrati);
                                IncentivoInfoAgg(p, p.IncentivoTipo, p.IncentivoArretrati, cedolino.Rapporto.Id);
                            }

                        }
                    }
                }
                #endregion

                #region Gestione seconda istanza incentivi
                if (cedolino.TipoCedolino != null && (cedolino.TipoCedolino.Tipo == "O" || swIncentivoOccupazione(cedolino.Rapporto.IncentivoTipo2)) && cedolino.Rapporto.IncentivoTipo2 != "ELAM")
                {
                    if (!cedolino.Rapporto.IncentivoDecorrenza2.IsNullOrZero() && !cedolino.Rapporto.IncentivoScadenza2.IsNullOrZero())
                    {
                        string anno1 = cedolino.Rapporto.IncentivoDecorrenza2.Value.ToString("000000");
                        int meseanno1 = Convert.ToInt32(anno1.Substring(2, 4) + anno1.Substring(0, 2));

                        string anno2 = cedolino.Rapporto.IncentivoScadenza2.Value.ToString("000000");
                        int meseanno2 = Convert.ToInt32(anno2.Substring(2, 4) + anno2.Substring(0, 2));
                        int meseannocorrente = AnnoCorrente * 100 + MeseCorrente;
                        // Unlike the first instance, swincentivo2 is set as soon as the month is
                        // in range, so only the first matching payslip fills the second incentive.
                        if (meseannocorrente >= meseanno1 && meseannocorrente <= meseanno2 && p.swincentivo2 == false)
                        {
                            p.swincentivo2 = true;
                            p.IncentivoTipo2 = cedolino.Rapporto.IncentivoTipo2;
                            p.IncentivoCodiceEnte2 = cedolino.Rapporto.IncentivoCodiceEnte2;
                            if (!swIncentivoOccupazione(cedolino.Rapporto.IncentivoTipo2))
                            {
                                p.IncentivoImporto2 = cedolino.Rapporto.IncentivoImporto2;
                                ProspettoContabileAggiungi(prospettocorrente, "CI", 11, false, cedolino.Rapporto.IncentivoImporto2);
                            }

                            // Arrears for the second instance are booked in the start month on an
                            // ordinary payslip. They go to the current summary rather than a
                            // separate ordinary one.
                            if (meseannocorrente == meseanno1 && cedolino.TipoCedolino.Tipo == "O") //Quindi valorizza solo il mese correlato alla decorrenza
                            {
                                p.IncentivoArretrati2 = cedolino.Rapporto.IncentivoArretrati2;

                                if (swIncentivoOccupazione(cedolino.Rapporto.IncentivoTipo2)) ProspettoContabileAggiungi(prospettocorrente, "CI", 2, false, cedolino.Rapporto.IncentivoArretrati2); else ProspettoContabileAggiungi(prospettocorrente, "CI", 11, false, cedolino.Rapporto.IncentivoArretrati2);
                                IncentivoInfoAgg(p, p.IncentivoTipo2, p.IncentivoArretrati2, cedolino.Rapporto.Id);
                            }
                        }
                    }
                }
                #endregion
            }

            // This step runs for both new and existing entries, whenever union deductions are
            // present and the position asks for union reporting.
            if (cedolino.Piede != null && !cedolino.Piede.RitenuteSindacali.IsNullOrZero())
            {
                if (PosizioneCalcolo.Posizione.swIndicazioneRS == true)
                {
                    if (PosizioneCalcolo.ListaSindacati == null) PosizioneCalcolo.ListaSindacati = new ObservableCollection<Appoggiosindacati>();

                    // Groups are keyed by contract id and union id. A group is created on first
                    // use with an empty employee list.
                    Appoggiosindacati psindacati = PosizioneCalcolo.ListaSindacati.FirstOrDefault(x => x.IdContratto == cedolino.Contratto.Id && x.IdSindacato == cedolino.Rapporto.IdSindacato);

                    if (psindacati == null)
                    {
                        psindacati = new Appoggiosindacati();
                        psindacati.IdSindacato = cedolino.Rapporto.IdSindacato.Value;
                        psindacati.IdContratto = cedolino.Contratto.Id;
                        psindacati.CodiceContratto = cedolino.Contratto.CodiceUniemensRS;
                        psindacati.ListaDipendenti = new ObservableCollection<AppoggiosindacatiDipendenti>();
                        PosizioneCalcolo.ListaSindacati.Add(psindacati);
                    }

                    // Each employee appears at most once per group. A null RSA flag is recorded as
                    // false.
                    if (psindacati.ListaDipendenti.FirstOrDefault(x => x.IdAnagrafica == cedolino.Rapporto.IdAnagrafica) == null)
                    {
                        psindacati.ListaDipendenti.Add(new AppoggiosindacatiDipendenti { IdAnagrafica = cedolino.Rapporto.IdAnagrafica, swRSA = cedolino.Rapporto.swRSA == null ? false : cedolino.Rapporto.swRSA.Value });
                    }
                }
            }

            // The same entry object can be returned for several payslips, so callers add to shared
            // data.
            return p;
        }




    }
}
