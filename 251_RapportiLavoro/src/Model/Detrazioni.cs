/*
 * Gathers, for one employee, the company, the employee, the family members, their tax-dependency
 * records, the annual data and the income, and exposes read-only values derived from them for a
 * printout. The settable properties store references and raise change notifications. The derived
 * properties recompute on each read and return empty strings, false, zero or null when the family
 * list, the dependency list or the annual data are missing. The per-member slots (Figlio1..7,
 * Altro1..3 and their Cento, Cinquanta and Handicap flags) all locate their member through
 * getfamiliare, which picks the n-th member of a relation ordered by birth date.
 */
using GestioneAnagrafica.BLL;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;

namespace RapportiLavoro.Model
{
    /// <summary>
    /// NucleoFamiliare and Carichi are linked only by Anagraficacarichi.IdFamiliare matching
    /// Anagraficafamiliari.Id. A member with no matching record is treated as not dependent by
    /// every derived property here.
    /// </summary>
    public class Detrazioni : ZENRELORModel
    {
        Azienda azienda;
        Dipendente dipendente;
        ObservableCollection<Anagraficafamiliari> nucleofamiliare;
        public ObservableCollection<Anagraficacarichi> carichi;
        Anagraficadatiannuali datiannuali;
        Anagraficaredditi reddito;
        DateTime datastampa;
        int annoreddito;
        bool swconguaglioacredito;
        bool swesclusionebonusdl3;
        bool swbonusdl3conguaglio;
        bool swesclusionebonusfiscale;
        bool swbonusfiscaleconguaglio;

        /// <summary>
        /// Inserisce o restituisce l'azienda
        /// </summary>
        public Azienda Azienda
        {
            get
            {
                return azienda;
            }
            set
            {
                azienda = value;
                OnPropertyChanged("Azienda");
            }
        }
        /// <summary>
        /// Inserisce o restituisce il dipendente
        /// </summary>
        public Dipendente Dipendente
        {
            get
            {
                return dipendente;
            }
            set
            {
                dipendente = value;
                OnPropertyChanged("Dipendente");
            }
        }
        /// <summary>
        /// Inserisce o restituisce il nucleo familiare
        /// </summary>
        public ObservableCollection<Anagraficafamiliari> NucleoFamiliare
        {
            get
            {
                return nucleofamiliare;
            }
            set
            {
                nucleofamiliare = value;
                OnPropertyChanged("NucleoFamiliare");
            }
        }
        /// <summary>
        /// Inserisce o restituisce i carichi fiscali
        /// </summary>
        public ObservableCollection<Anagraficacarichi> Carichi
        {
            get
            {
                return carichi;
            }
            set
            {
                carichi = value;
                OnPropertyChanged("Carichi");
            }
        }
        /// <summary>
        /// Inserisce o restituisce i dati annuali
        /// </summary>
        public Anagraficadatiannuali DatiAnnuali
        {
            get
            {
                return datiannuali;
            }
            set
            {
                datiannuali = value;
                OnPropertyChanged("DatiAnnuali");
            }
        }
        /// <summary>
        /// Inserisce o restituisce il reddito
        /// </summary>
        public Anagraficaredditi Reddito
        {
            get
            {
                return reddito;
            }
            set
            {
                reddito = value;
                OnPropertyChanged("Reddito");
            }
        }
        #region "Famiglia a carico"
        /// <summary>
        /// Returns false immediately when either list is null or empty. Otherwise it looks at
        /// members with relation code "F", and a child counts only through a Carichi record with
        /// its Id whose CaricoFiscale is above zero; a null CaricoFiscale compares as false.
        /// </summary>
        public bool swFigliACarico
        {
            get
            {
                if (NucleoFamiliare == null || NucleoFamiliare.Count == 0 || Carichi == null || Carichi.Count == 0) return false;
                else
                {
                    IEnumerable<int> figli = NucleoFamiliare.Where(x => x.Relazione.Codice == "F").Select(x => x.Id);
                    foreach (int item in figli)
                    {
                        Anagraficacarichi carico = Carichi.FirstOrDefault(x => x.IdFamiliare == item);
                        if ((carico != null) && (carico.CaricoFiscale > 0))
                        {
                            return true;
                        }
                        break;
                    }
                    return false;
                }
            }
        }
        /// <summary>
        /// True unless annual data exist and their swEsclDetrazioniPersonali is true. With no
        /// DatiAnnuali, personal deductions are assumed to apply.
        /// </summary>
        public bool swDipendente
        {
            get
            {
                bool res = true;
                if (DatiAnnuali!=null && DatiAnnuali.swEsclDetrazioniPersonali==true) res = false;
                return res;
            }
        }
        /// <summary>
        /// Uses the first member with relation code "C". It is true only when that member has a
        /// Carichi record with CaricoFiscale above zero, so a missing record or a null or zero
        /// charge gives false.
        /// </summary>
        public bool swConiugeACarico
        {
            get
            {
                if (NucleoFamiliare == null || NucleoFamiliare.Count == 0 || Carichi == null || Carichi.Count == 0) return false;
                else
                {
                    Anagraficafamiliari coniuge = NucleoFamiliare.FirstOrDefault(x => x.Relazione.Codice == "C");
                    if (coniuge == null) return false;
                    else
                    {
                        Anagraficacarichi carico = Carichi.FirstOrDefault(x => x.IdFamiliare == coniuge.Id);
                        if (carico == null) return false;
                        else
                        {
                            return (carico.CaricoFiscale > 0);
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Considers members whose code is neither "C" nor "F", which is a wider set than
        /// getfamiliare's "A" group of "E", "S" and "N". A member counts only through a Carichi
        /// record with CaricoFiscale above zero.
        /// </summary>
        public bool swAltriACarico
        {
            get
            {
                if (NucleoFamiliare == null || NucleoFamiliare.Count == 0 || Carichi == null || Carichi.Count == 0) return false;
                else
                {
                    IEnumerable<int> altri = NucleoFamiliare.Where(x => x.Relazione.Codice != "C" && x.Relazione.Codice != "F").Select(x => x.Id);
                    foreach (int item in altri)
                    {
                        Anagraficacarichi carico = Carichi.FirstOrDefault(x => x.IdFamiliare == item);
                        if ((carico != null) && (carico.CaricoFiscale > 0))
                        {
                            return true;
                        }
                        break;
                    }
                    return false;
                }
            }
        }
        #endregion
        #region "Prorietà ausiliari"
        /// <summary>
        /// The stored birthplace is a code that RicercaComuneProvider turns into a municipality
        /// description. A missing employee, missing personal data or an empty code returns an empty
        /// string without a lookup.
        /// </summary>
        public string LuogoNascita
        {
            get
            {
                if (this.Dipendente == null || this.Dipendente.DatiAnagrafici == null || string.IsNullOrEmpty(this.Dipendente.DatiAnagrafici.LuogoNascita)) return string.Empty;
                else return RicercaComuneProvider.GetDescrizioneComune(this.Dipendente.DatiAnagrafici.LuogoNascita);
            }
        }
        /// <summary>
        /// Looks up the municipality whose CodiceCatastale equals the stored birthplace and returns
        /// bridator CodiceAuto.
        /// </summary>
        public string ProvinciaNascita
        {
            // Uses the same guard as LuogoNascita, returning an empty string before the
            // municipality list is searched.
            get
            {
                if (this.Dipendente == null || this.Dipendente.DatiAnagrafici == null || string.IsNullOrEmpty(this.Dipendente.DatiAnagrafici.LuogoNascita)) return string.Empty;
                else return RicercaComuneProvider.ListaComuni.FirstOrDefault(x=>x.CodiceCatastale == this.Dipendente.DatiAnagrafici.LuogoNascita).CodiceAuto;
            }
        }
        public string Residenza
        {
            get
            {
                // Builds the address in a fixed order. First comes the municipality description
                // plus a space when ComuneLegale is set, then the GestoreTabelle description of
                // TipologiaIndirizzoLegale when it has a value, then IndirizzoLegale plus a space,
                // then NumeroCivicoLegale. No separator is appended after the type description.
                if (this.Dipendente == null || this.Dipendente.DatiAnagrafici == null) return string.Empty;
                else
                {
                    StringBuilder str = new StringBuilder();
                    if (!string.IsNullOrEmpty(this.Dipendente.DatiAnagrafici.ComuneLegale)) str.Append(RicercaComuneProvider.GetDescrizioneComune(this.Dipendente.DatiAnagrafici.ComuneLegale) + " ");
                    str.Append((this.Dipendente.DatiAnagrafici.TipologiaIndirizzoLegale != null) ? GestoreTabelle.GetDescrizione(this.Dipendente.DatiAnagrafici.TipologiaIndirizzoLegale.Value) : string.Empty);
                    str.Append(this.Dipendente.DatiAnagrafici.IndirizzoLegale + " ");
                    str.Append(this.Dipendente.DatiAnagrafici.NumeroCivicoLegale);
                    return str.ToString();
                }
            }
        }
        /// <summary>
        /// Returns the fiscal code of the first member with relation code "C". The search runs
        /// twice, once in the guard and once for the value. The result is empty when there is no
        /// employee, no family list or no such member.
        /// </summary>
        public string CFConiuge
        {
            get
            {
                if (this.Dipendente == null || NucleoFamiliare == null || NucleoFamiliare.FirstOrDefault(x => x.Relazione.Codice == "C") == null) return string.Empty;
                else return NucleoFamiliare.FirstOrDefault(x => x.Relazione.Codice == "C").DatiAnagrafici.CodiceFiscale;
            }
        }
        /// <summary>
        /// Maps the one-letter code to an Italian label whose ending depends on Sesso. For "N",
        /// only "F" gives Nubile and any other value gives Celibe. For "S", "V", "C" and "D", only
        /// "M" gives the -o ending and any other value gives -a; e.g. "V" with Sesso "M" gives
        /// Vedovo. Unknown codes match no case and leave the empty string.
        /// </summary>
        public string StatoCivile
        {
            get
            {
                string res = string.Empty;
                if (this.Dipendente == null || this.Dipendente.DatiAnagrafici == null) res = string.Empty;
                else
                {
                    switch (this.Dipendente.DatiAnagrafici.StatoCivile)
                    {
                        case "N":
                            res = (this.Dipendente.DatiAnagrafici.Sesso == "F") ? "Nubile" : "Celibe";
                            break;
                        case "S":
                            res = "Separat" + ((this.Dipendente.DatiAnagrafici.Sesso == "M") ? "o" : "a");
                            break;
                        case "V":
                            res = "Vedov" + ((this.Dipendente.DatiAnagrafici.Sesso == "M") ? "o" : "a");
                            break;
                        case "C":
                            res = "Coniugat" + ((this.Dipendente.DatiAnagrafici.Sesso == "M") ? "o" : "a");
                            break;
                        case "D":
                            res = "Divorziat" + ((this.Dipendente.DatiAnagrafici.Sesso == "M") ? "o" : "a");
                            break;
                    }
                }
                return res;
            }
        }
        /// <summary>
        /// Translates the two-digit code, held as a string, into an abbreviated label. Any code not
        /// listed in the switch falls to the default branch and yields an empty string.
        /// </summary>
        public string TitoloStudio
        {
            get
            {
                string res = string.Empty;
                if ((this.Dipendente == null) || (this.Dipendente.DatiAnagrafici == null)) res = string.Empty;
                else
                {
                    switch (this.Dipendente.DatiAnagrafici.TitoloStudio)
                    {
                        case "10":
                            res = "Licenza elementare";
                            break;
                        case "20":
                            res = "Licenza media";
                            break;
                        case "30":
                            res = "Istr. second. sup.";
                            break;
                        case "40":
                            res = "Diploma";
                            break;
                        case "50":
                            res = "Dipl. terz. extra univ.";
                            break;
                        case "60":
                            res = "Diploma universitario";
                            break;
                        case "70":
                            res = "Laurea";
                            break;
                        case "80":
                            res = "Post Laurea";
                            break;
                        case "81":
                            res = "Master di 1° livello";
                            break;
                        case "83":
                            res = "Diploma di specializzaz.";
                            break;
                        case "84":
                            res = "Dottore di ricerca";
                            break;
                        default:
                            res = string.Empty;
                            break;
                    }
                }
                return res;
            }
        }
        /// <summary>
        /// Start date of the spouse's dependency, found through the same first "C" member and
        /// Carichi match as swConiugeACarico and formatted as dd/MM/yyyy. Any missing step,
        /// including a null start date, gives an empty string.
        /// </summary>
        public string DaConiugeACarico
        {
            get
            {
                if (NucleoFamiliare == null || NucleoFamiliare.Count == 0 || Carichi == null || Carichi.Count == 0) return string.Empty;
                else
                {
                    Anagraficafamiliari coniuge = NucleoFamiliare.FirstOrDefault(x => x.Relazione.Codice == "C");
                    if (coniuge == null) return string.Empty;
                    else
                    {
                        Anagraficacarichi carico = Carichi.FirstOrDefault(x => x.IdFamiliare == coniuge.Id);
                        if (carico == null) return string.Empty;
                        else return (carico.DataInizioCaricoFiscale == null) ? string.Empty : carico.DataInizioCaricoFiscale.Value.ToString("dd/MM/yyyy");
                    }
                }
            }
        }
        /// <summary>
        /// End-date counterpart of DaConiugeACarico. It uses the same lookup and returns empty when
        /// DataFineCaricoFiscale is null.
        /// </summary>
        public string AConiugeCarico
        {
            get
            {
                if (NucleoFamiliare == null || NucleoFamiliare.Count == 0 || Carichi == null || Carichi.Count == 0) return string.Empty;
                else
                {
                    Anagraficafamiliari coniuge = NucleoFamiliare.FirstOrDefault(x => x.Relazione.Codice == "C");
                    if (coniuge == null) return string.Empty;
                    else
                    {
                        Anagraficacarichi carico = Carichi.FirstOrDefault(x => x.IdFamiliare == coniuge.Id);
                        if (carico == null) return string.Empty;
                        else return (carico.DataFineCaricoFiscale == null) ? string.Empty : carico.DataFineCaricoFiscale.Value.ToString("dd/MM/yyyy");
                    }
                }
            }
        }
        /// <summary>
        /// Slots 1 to 7 address children (code "F") by position after sorting by birth date, so
        /// Figlio1 is the earliest-born. Each slot returns that child's fiscal code, or an empty
        /// string when there are fewer children than the slot number.
        /// </summary>
        public string Figlio1
        {
            get { return cfcarico(1, "F"); }
        }
        /// <summary>
        /// Cento and Cinquanta compare the stored CaricoFiscale exactly with 100 and 50. For
        /// example, a value of 50 makes Cinquanta1 true and Cento1 false, while any other value, or
        /// no record, leaves both false.
        /// </summary>
        public bool Cento1
        {
            get { return (valorecarico(1, "F") == 100); }
        }
        public bool Cinquanta1
        {
            get { return (valorecarico(1, "F") == 50); }
        }
        /// <summary>
        /// The Handicap flags depend only on DataInabilita being set in the member's personal data,
        /// not on any Carichi record.
        /// </summary>
        public bool Handicap1
        {
            get { return handicap(1, "F"); }
        }
        public string Figlio2
        {
            get { return cfcarico(2, "F"); }
        }
        public bool Cento2
        {
            get { return (valorecarico(2, "F") == 100); }
        }
        public bool Cinquanta2
        {
            get { return (valorecarico(2, "F") == 50); }
        }
        public bool Handicap2
        {
            get { return handicap(2, "F"); }
        }
        public string Figlio3
        {
            get { return cfcarico(3, "F"); }
        }
        public bool Cento3
        {
            get { return (valorecarico(3, "F") == 100); }
        }
        public bool Cinquanta3
        {
            get { return (valorecarico(3, "F") == 50); }
        }
        public bool Handicap3
        {
            get { return handicap(3, "F"); }
        }
        public string Figlio4
        {
            get { return cfcarico(4, "F"); }
        }
        public bool Cento4
        {
            get { return (valorecarico(4, "F") == 100); }
        }
        public bool Cinquanta4
        {
            get { return (valorecarico(4, "F") == 50); }
        }
        public bool Handicap4
        {
            get { return handicap(4, "F"); }
        }
        public string Figlio5
        {
            get { return cfcarico(5, "F"); }
        }
        public bool Cento5
        {
            get { return (valorecarico(5, "F") == 100); }
        }
        public bool Cinquanta5
        {
            get { return (valorecarico(5, "F") == 50); }
        }
        public bool Handicap5
        {
            get { return handicap(5, "F"); }
        }
        public string Figlio6
        {
            get { return cfcarico(6, "F"); }
        }
        public bool Cento6
        {
            get { return (valorecarico(6, "F") == 100); }
        }
        public bool Cinquanta6
        {
            get { return (valorecarico(6, "F") == 50); }
        }
        public bool Handicap6
        {
            get { return handicap(6, "F"); }
        }
        public string Figlio7
        {
            get { return cfcarico(7, "F"); }
        }
        public bool Cento7
        {
            get { return (valorecarico(7, "F") == 100); }
        }
        public bool Cinquanta7
        {
            get { return (valorecarico(7, "F") == 50); }
        }
        public bool Handicap7
        {
            get { return handicap(7, "F"); }
        }
        /// <summary>
        /// The Altro slots use relazione "A", which getfamiliare expands to codes "E", "S" and "N".
        /// Their percentage flags continue the numbering: Cento8/Cinquanta8 pair with Altro1, 9
        /// with Altro2 and 10 with Altro3. These slots have no Handicap flag.
        /// </summary>
        public string Altro1
        {
            get { return cfcarico(1, "A"); }
        }
        public bool Cento8
        {
            get { return (valorecarico(1, "A") == 100); }
        }
        public bool Cinquanta8
        {
            get { return (valorecarico(1, "A") == 50); }
        }
        public string Altro2
        {
            get { return cfcarico(2, "A"); }
        }
        public bool Cento9
        {
            get { return (valorecarico(2, "A") == 100); }
        }
        public bool Cinquanta9
        {
            get { return (valorecarico(2, "A") == 50); }
        }
        public string Altro3
        {
            get { return cfcarico(3, "A"); }
        }
        public bool Cento10
        {
            get { return (valorecarico(3, "A") == 100); }
        }
        public bool Cinquanta10
        {
            get { return (valorecarico(3, "A") == 50); }
        }
        /// <summary>
        /// True when the annual data store a fixed tax rate greater than zero; a zero rate or
        /// missing annual data give false.
        /// </summary>
        public bool swAliquotaRichiesta
        {
            get
            {
                bool res = false;
                if (DatiAnnuali != null)
                {
                    res = (DatiAnnuali.AlqFiscaleFissa > 0);
                }
                return res;
            }
        }
        /// <summary>
        /// Reads the nullable swAlqFissaConguaglio; a null flag or missing annual data count as
        /// false.
        /// </summary>
        public bool swConguaglio
        {
            get
            {
                bool res = false;
                if ((DatiAnnuali != null) && (DatiAnnuali.swAlqFissaConguaglio!=null))
                {
                    res = DatiAnnuali.swAlqFissaConguaglio.Value;
                }
                return res;
            }
        }
        #endregion
        #region "Funzioni private"
        /// <summary>
        /// Returns false when the family list is null or empty or when no member exists at the
        /// given position.
        /// </summary>
        private bool handicap(int indice, string relazione)
        {
            bool res = false;
            if (NucleoFamiliare != null && NucleoFamiliare.Count > 0)
            {
                Anagraficafamiliari familiare = getfamiliare(indice, relazione);
                if (familiare != null) res = (familiare.DatiAnagrafici.DataInabilita != null);
            }
            return res;
        }
        /// <summary>
        /// Returns an empty string under the same conditions as handicap, otherwise the member's
        /// fiscal code.
        /// </summary>
        private string cfcarico(int indice, string relazione)
        {
            string res = string.Empty;
            if (NucleoFamiliare != null && NucleoFamiliare.Count > 0)
            {
                Anagraficafamiliari familiare = getfamiliare(indice, relazione);
                if (familiare != null) res = familiare.DatiAnagrafici.CodiceFiscale;
            }
            return res;
        }
        /// <summary>
        /// Needs both lists to be non-empty. It returns the member's CaricoFiscale, or 0 when the
        /// member, its Carichi record or the value is missing, so 0 also stands for not found.
        /// </summary>
        private decimal valorecarico(int indice, string relazione)
        {
            decimal res = 0;
            if (NucleoFamiliare != null && NucleoFamiliare.Count > 0 && Carichi != null && Carichi.Count > 0)
            {
                Anagraficafamiliari familiare = getfamiliare(indice, relazione);
                if (familiare != null)
                {
                    Anagraficacarichi carico = Carichi.FirstOrDefault(x => x.IdFamiliare == familiare.Id);
                    if ((carico != null) && (carico.CaricoFiscale != null)) res = carico.CaricoFiscale.Value;
                }
            }
            return res;
        }
        /// <summary>
        /// Filters NucleoFamiliare by relation code, with "A" standing for the union of "E", "S"
        /// and "N". It sorts ascending by DataNascita and returns the element at the 1-based
        /// indice. A NullReferenceException raised while filtering or sorting, for example from a
        /// member without Relazione or DatiAnagrafici, yields null.
        /// </summary>
        private Anagraficafamiliari getfamiliare(int indice, string relazione)
        {
            Anagraficafamiliari res = null;
            List<Anagraficafamiliari> lis;
            try
            {
                lis = new List<Anagraficafamiliari>();
                if (relazione == "A")
                {
                    lis = NucleoFamiliare.Where(x => x.Relazione.Codice == "E" || x.Relazione.Codice=="S" || x.Relazione.Codice=="N").OrderBy(x=>x.DatiAnagrafici.DataNascita).ToList();
                }
                else
                    lis = NucleoFamiliare.Where(x => x.Relazione.Codice == relazione).OrderBy(x => x.DatiAnagrafici.DataNascita).ToList();
                if (lis.Count > 0)
                {
                    // The check requires Count to exceed indice - 1; e.g. with three matching
                    // members, indice 1 to 3 return the first- to third-born and indice 4 returns
                    // null.
                    if (lis.Count > (indice - 1)) res = lis[indice - 1];
                    else res=null;
                }
            }
            catch (NullReferenceException)
            {
                res = null;
            }
            return res;
        }
        #endregion
        /// <summary>
        /// Inserisce o restituisce la data a cui è riferibile la stampa
        /// </summary>
        public DateTime DataStampa
        {
            get
            {
                return datastampa;
            }
            set
            { 
                datastampa = value; 
                OnPropertyChanged("DataStampa"); 
            }
        }
        /// <summary>
        /// Restituisce il reddito di lavoro
        /// </summary>
        public int? RedditoLavoro
        {
            // Null when no annual data are loaded, otherwise the presumed income stored there, so
            // a missing value stays distinct from zero.
            get
            {
                if (DatiAnnuali == null) return null;
                else return DatiAnnuali.RedditoPresunto;
            }
        }
        /// <summary>
        /// Restituisce il reddito per pensione o altro
        /// </summary>
        public int? AltroReddito
        {
            // Null when no annual data are loaded, otherwise AltriRedditiDetrazioni as stored.
            get
            {
                if (DatiAnnuali == null) return null;
                else return DatiAnnuali.AltriRedditiDetrazioni;
            }
        }
        /// <summary>
        /// Inserisce o restituisce l'anno del reddito
        /// </summary>
        public int AnnoReddito
        {
            // None of the derived properties read this value; DatiAnnuali and Carichi are used
            // exactly as they were loaded.
            get
            {
                return annoreddito;
            }
            set
            {
                annoreddito = value;
                OnPropertyChanged("AnnoReddito");
            }
        }
        /// <summary>
        /// Inserisce o restituisce l'opzione che specifica se il conguaglio è a credito
        /// </summary>
        public bool swConguaglioACredito
        {
            // A plain stored flag, like the four bonus flags below. Unlike the computed sw
            // properties above, nothing in this class derives it from DatiAnnuali or Reddito.
            get
            {
                return swconguaglioacredito;
            }
            set
            {
                swconguaglioacredito = value;
                OnPropertyChanged("swConguaglioACredito");
            }
        }
        /// <summary>
        /// Inserisce o restituisce un flag per specificare se l'erogazione del bonus DL3 è stata esclusa
        /// </summary>
        public bool swEsclusioneBonusDL3
        {
            get
            {
                return swesclusionebonusdl3;
            }
            set
            {
                swesclusionebonusdl3 = value;
                OnPropertyChanged("swEsclusioneBonusDL3");
            }
        }
        /// <summary>
        /// Inserisce o restituisce un flag per specificare se il bonus DL3 è stato oggetto di conguaglio
        /// </summary>
        public bool swBonusDL3Conguaglio
        {
            get
            {
                return swbonusdl3conguaglio;
            }
            set
            {
                swbonusdl3conguaglio = value;
                OnPropertyChanged("swBonusDL3Conguaglio");
            }
        }
        /// <summary>
        /// Inserisce o restituisce un flag per specificare se l'erogazione del bonus fiscale è stata esclusa
        /// </summary>
        public bool swEsclusioneBonusFiscale
        {
            get
            {
                return swesclusionebonusfiscale;
            }
            set
            {
                swesclusionebonusfiscale = value;
                OnPropertyChanged("swEsclusioneBonusFiscale");
            }
        }
        /// <summary>
        /// Inserisce o restituisce un flag per specificare se il bonus fiscale è stato oggetto di conguaglio
        /// </summary>
        public bool swBonusFiscaleConguaglio
        {
            get
            {
                return swbonusfiscaleconguaglio;
            }
            set
            {
                swbonusfiscaleconguaglio = value;
                OnPropertyChanged("swBonusFiscaleConguaglio");
            }
        }
    }
}
