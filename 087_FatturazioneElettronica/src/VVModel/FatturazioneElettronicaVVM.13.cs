/*
 * Sets who issues an electronic invoice and normalises its line quantities, with one overload per
 * generated schema class family so each type gets the same rules. ImpostaTerzoIntermediario reads
 * FEAnno (Portale and swSoloXml), InfoGlobali.LicenzaUso, CliforFE, Provenienza and DatiFe. From
 * these it writes the header's TerzoIntermediarioOSoggettoEmittente block and the
 * SoggettoEmittente code. Its portal step runs first and the self-invoice test last, so when that
 * test holds, "CC" replaces whatever the portal step wrote. CtrServizi walks the detail lines of
 * the first invoice body and rewrites Quantita from each line's unit price. Both methods change
 * the object they receive and return that same instance.
 */
using FatturazioneElettronica.ClasseFE121;
using FatturazioneElettronica.ClasseFE123;
using FatturazioneElettronica.Model;
using LibreriaWS.WSAttivazioni;
using Libreria;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        /// <summary>
        /// Works on the ClasseFE122 types; the ClasseFE123 overload below repeats every decision
        /// line for line, so a change to one portal case must be made in both. FEAnno and swSoloXml
        /// pick the upper or lower branch, then Portale picks the case. Example: Portale "AI" with
        /// swSoloXml false takes the upper branch and gets the full intermediary block plus "TZ".
        /// With swSoloXml true and LicenzaUso "767" it takes the lower branch, and the header keeps
        /// what it had unless the self-invoice test at the end applies.
        /// </summary>
        private ClasseFE122.FatturaElettronicaType ImpostaTerzoIntermediario(ClasseFE122.FatturaElettronicaType fe)
        {
            // Entered when FEAnno is set and swSoloXml is anything other than true. Here the
            // portal's intermediary data is written into the XML, as the comment below says.
            if (FEAnno is not null && FEAnno.swSoloXml != true)
            {
                // I portali devono avere i dati all'interno del file xml
                switch (FEAnno.Portale)
                {
                    // AI replaces any intermediary block already on fe with a new one: country
                    // "IT", the same value in IdCodice and CodiceFiscale, and a company name.
                    case "AI":
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente = new ClasseFE122.TerzoIntermediarioSoggettoEmittenteType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici = new ClasseFE122.DatiAnagraficiTerzoIntermediarioType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA = new ClasseFE122.IdFiscaleType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "04383420405";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.CodiceFiscale = "04383420405";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica = new ClasseFE122.AnagraficaType();
                        // Items and ItemsElementName get three slots each and are kept parallel by
                        // index. Only index 1 is filled, and ItemsElementName[1] tags Items[1] as
                        // Denominazione. Slots 0 and 2 stay at their defaults: null strings, and
                        // the enum's default value.
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items = new string[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName = new ClasseFE122.ItemsChoiceType[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items[1] = "Evbetec Informatica S.r.l.";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName[1] = ClasseFE122.ItemsChoiceType.Denominazione;
                        break;
                    // EI builds the same shape with its own IdCodice and name but sets no
                    // CodiceFiscale, unlike the AI and TS cases.
                    case "EI":
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente = new ClasseFE122.TerzoIntermediarioSoggettoEmittenteType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici = new ClasseFE122.DatiAnagraficiTerzoIntermediarioType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA = new ClasseFE122.IdFiscaleType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "01171870122";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica = new ClasseFE122.AnagraficaType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items = new string[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName = new ClasseFE122.ItemsChoiceType[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items[1] = "GRUPPO SIGES S.R.L.";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName[1] = ClasseFE122.ItemsChoiceType.Denominazione;
                        break;
                }
                // Every portal in this branch ends with "TZ", including codes with no case above.
                // This code sets SoggettoEmittente and SoggettoEmittenteSpecified together
                // whenever it writes a code.
                fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
            }
            else
            {
                // Reached when FEAnno is null or swSoloXml is true. Portale then chooses between
                // writing the full intermediary block with "TZ", writing "TZ" alone, or leaving
                // the header as it is.
                switch (FEAnno.Portale)
                {
                    case "AI":
                        // With swSoloXml false, this repeats the upper AI block and also sets "TZ"
                        // inside the case itself.
                        if (FEAnno.swSoloXml == false)
                        {
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente = new ClasseFE122.TerzoIntermediarioSoggettoEmittenteType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici = new ClasseFE122.DatiAnagraficiTerzoIntermediarioType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA = new ClasseFE122.IdFiscaleType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "04383420405";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.CodiceFiscale = "04383420405";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica = new ClasseFE122.AnagraficaType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items = new string[3];
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName = new ClasseFE122.ItemsChoiceType[3];
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items[1] = "Evbetec Informatica S.r.l.";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName[1] = ClasseFE122.ItemsChoiceType.Denominazione;
                            fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                            fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
                        }
                        else
                        {
                            // Only these four LicenzaUso strings leave both SoggettoEmittente and
                            // the intermediary block untouched. Any other licence gets "TZ" with
                            // no intermediary block. Example: "871" changes nothing here, while
                            // "100" gets "TZ".
                            if (InfoGlobali.LicenzaUso == "767" || InfoGlobali.LicenzaUso == "1047" || InfoGlobali.LicenzaUso == "871" || InfoGlobali.LicenzaUso == "1096")
                            {
                                // SE CI SONO LE LICENZE SUOPRA CITATE CI VA IL TERZO INTERMEDIARIO
                            }
                            else
                            {
                                fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                                fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
                            }
                        }
                        break;
                    // EI follows the same two paths as AI. When swSoloXml is false it writes its
                    // block (no CodiceFiscale) plus "TZ"; otherwise it applies the same
                    // four-licence test.
                    case "EI":
                        if (FEAnno.swSoloXml == false)
                        {
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente = new ClasseFE122.TerzoIntermediarioSoggettoEmittenteType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici = new ClasseFE122.DatiAnagraficiTerzoIntermediarioType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA = new ClasseFE122.IdFiscaleType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "01171870122";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica = new ClasseFE122.AnagraficaType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items = new string[3];
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName = new ClasseFE122.ItemsChoiceType[3];
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items[1] = "GRUPPO SIGES S.R.L.";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName[1] = ClasseFE122.ItemsChoiceType.Denominazione;
                            fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                            fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
                        }
                        else
                        {
                            // Same licence list as the AI case; a licence added to one list must
                            // also be added here and in both lists of the ClasseFE123 overload.
                            if (InfoGlobali.LicenzaUso == "767" || InfoGlobali.LicenzaUso == "1047" || InfoGlobali.LicenzaUso == "871" || InfoGlobali.LicenzaUso == "1096")
                            {
                                // SE CI SONO LE LICENZE SUOPRA CITATE CI VA IL TERZO INTERMEDIARIO
                            }
                            else
                            {
                                fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                                fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
                            }
                        }
                        break;
                    // TS always writes its own intermediary block, with CodiceFiscale, and sets
                    // "TZ" regardless of licence or swSoloXml. The upper branch has no TS case, so
                    // there TS gets "TZ" alone.
                    case "TS":
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente = new ClasseFE122.TerzoIntermediarioSoggettoEmittenteType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici = new ClasseFE122.DatiAnagraficiTerzoIntermediarioType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA = new ClasseFE122.IdFiscaleType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "01641790702";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.CodiceFiscale = "01641790702";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica = new ClasseFE122.AnagraficaType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items = new string[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName = new ClasseFE122.ItemsChoiceType[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items[1] = "TEAMSYSTEM SERVICE SRL";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName[1] = ClasseFE122.ItemsChoiceType.Denominazione;
                        fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                        fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
                        break;
                    // IP sets SoggettoEmittente to null and leaves SoggettoEmittenteSpecified at
                    // whatever value fe already had.
                    case "IP":
                        fe.FatturaElettronicaHeader.SoggettoEmittente = null;
                        break;
                    // Any other Portale value, including null (a null string in a C# switch falls
                    // to default), gets "TZ" only.
                    default:
                        fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                        fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
                        break;
                }
            }

            // Se è un autofattura vuol dire che voglio impostare il soggetto emittente ad autofattura
            if (CliforFE.swAutofattura == true || (Provenienza == "CON") || (Provenienza == "HTL" && DatiFe is not null && !string.IsNullOrEmpty(DatiFe.CodiceAutoFattura))) 
            {
                // Placed after the portal step so it has the last word. The code becomes "CC" when
                // CliforFE.swAutofattura is true, when Provenienza is "CON", or when Provenienza
                // is "HTL" and DatiFe has a non-empty CodiceAutoFattura. It changes only the code;
                // any intermediary block written above stays in the header. Example: Provenienza
                // "HTL" with an empty CodiceAutoFattura keeps the portal's choice, such as "TZ".
                fe.FatturaElettronicaHeader.SoggettoEmittente = "CC";
                fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
            }

            // Returns the same fe it received, now modified, so the caller's reference already
            // holds the changes.
            return fe;
        }

        /// <summary>
        /// Makes the same decisions as the ClasseFE122 overload on the ClasseFE123 types. The
        /// portal cases, licence list and self-invoice test are duplicated rather than shared, so
        /// the two methods must be kept in step.
        /// </summary>
        private ClasseFE123.FatturaElettronicaType ImpostaTerzoIntermediario(ClasseFE123.FatturaElettronicaType fe)
        {
            // Upper branch: FEAnno set and swSoloXml not true. AI and EI get their intermediary
            // block here, and every portal gets "TZ" after the switch.
            if (FEAnno is not null && FEAnno.swSoloXml != true)
            {
                // I portali devono avere i dati all'interno del file xml
                switch (FEAnno.Portale)
                {
                    // Same AI values as the ClasseFE122 overload, built from the ClasseFE123
                    // types; the name again sits at index 1 of two parallel three-slot arrays.
                    case "AI":
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente = new ClasseFE123.TerzoIntermediarioSoggettoEmittenteType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici = new ClasseFE123.DatiAnagraficiTerzoIntermediarioType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA = new ClasseFE123.IdFiscaleType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "04383420405";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.CodiceFiscale = "04383420405";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica = new ClasseFE123.AnagraficaType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items = new string[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName = new ClasseFE123.ItemsChoiceType[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items[1] = "Evbetec Informatica S.r.l.";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName[1] = ClasseFE123.ItemsChoiceType.Denominazione;
                        break;
                    // EI again has no CodiceFiscale, matching the ClasseFE122 overload.
                    case "EI":
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente = new ClasseFE123.TerzoIntermediarioSoggettoEmittenteType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici = new ClasseFE123.DatiAnagraficiTerzoIntermediarioType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA = new ClasseFE123.IdFiscaleType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "01171870122";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica = new ClasseFE123.AnagraficaType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items = new string[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName = new ClasseFE123.ItemsChoiceType[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items[1] = "GRUPPO SIGES S.R.L.";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName[1] = ClasseFE123.ItemsChoiceType.Denominazione;
                        break;
                }
                // Applies to every portal in the upper branch, whether or not a case above
                // matched.
                fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
            }
            else
            {
                // Lower branch, reached when FEAnno is null or swSoloXml is true; the cases mirror
                // the ClasseFE122 lower branch.
                switch (FEAnno.Portale)
                {
                    case "AI":
                        if (FEAnno.swSoloXml == false)
                        {
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente = new ClasseFE123.TerzoIntermediarioSoggettoEmittenteType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici = new ClasseFE123.DatiAnagraficiTerzoIntermediarioType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA = new ClasseFE123.IdFiscaleType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "04383420405";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.CodiceFiscale = "04383420405";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica = new ClasseFE123.AnagraficaType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items = new string[3];
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName = new ClasseFE123.ItemsChoiceType[3];
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items[1] = "Evbetec Informatica S.r.l.";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName[1] = ClasseFE123.ItemsChoiceType.Denominazione;
                            fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                            fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
                        }
                        else
                        {
                            // The four listed licences leave the header as received; any other
                            // licence gets only "TZ".
                            if (InfoGlobali.LicenzaUso == "767" || InfoGlobali.LicenzaUso == "1047" || InfoGlobali.LicenzaUso == "871" || InfoGlobali.LicenzaUso == "1096")
                            {
                                // SE CI SONO LE LICENZE SUOPRA CITATE CI VA IL TERZO INTERMEDIARIO
                            }
                            else
                            {
                                fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                                fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
                            }
                        }
                        break;
                    case "EI":
                        if (FEAnno.swSoloXml == false)
                        {
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente = new ClasseFE123.TerzoIntermediarioSoggettoEmittenteType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici = new ClasseFE123.DatiAnagraficiTerzoIntermediarioType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA = new ClasseFE123.IdFiscaleType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "01171870122";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica = new ClasseFE123.AnagraficaType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items = new string[3];
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName = new ClasseFE123.ItemsChoiceType[3];
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items[1] = "GRUPPO SIGES S.R.L.";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName[1] = ClasseFE123.ItemsChoiceType.Denominazione;
                            fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                            fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
                        }
                        else
                        {
                            // EI uses the same four licences as AI. For example, "1047" leaves the
                            // header unchanged, while any unlisted value sets "TZ" without an
                            // intermediary block.
                            if (InfoGlobali.LicenzaUso == "767" || InfoGlobali.LicenzaUso == "1047" || InfoGlobali.LicenzaUso == "871" || InfoGlobali.LicenzaUso == "1096")
                            {
                                // SE CI SONO LE LICENZE SUOPRA CITATE CI VA IL TERZO INTERMEDIARIO
                            }
                            else
                            {
                                fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                                fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
                            }
                        }
                        break;
                    // TS writes its block with CodiceFiscale and "TZ" unconditionally in this
                    // branch, as in the ClasseFE122 overload.
                    case "TS":
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente = new ClasseFE123.TerzoIntermediarioSoggettoEmittenteType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici = new ClasseFE123.DatiAnagraficiTerzoIntermediarioType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA = new ClasseFE123.IdFiscaleType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "01641790702";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.CodiceFiscale = "01641790702";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica = new ClasseFE123.AnagraficaType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items = new string[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName = new ClasseFE123.ItemsChoiceType[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items[1] = "TEAMSYSTEM SERVICE SRL";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName[1] = ClasseFE123.ItemsChoiceType.Denominazione;
                        fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                        fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
                        break;
                    // Clears the code without touching SoggettoEmittenteSpecified, as the
                    // ClasseFE122 overload does.
                    case "IP":
                        fe.FatturaElettronicaHeader.SoggettoEmittente = null;
                        break;
                    // Unlisted or null Portale values fall here and get "TZ" only.
                    default:
                        fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                        fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
                        break;
                }
            }

            // Se è un autofattura vuol dire che voglio impostare il soggetto emittente ad autofattura
            if (CliforFE.swAutofattura == true || (Provenienza == "CON") || (Provenienza == "HTL" && DatiFe is not null && !string.IsNullOrEmpty(DatiFe.CodiceAutoFattura)))
            {
                // Same self-invoice override as the ClasseFE122 overload. Because it runs last, it
                // replaces "TZ" or null with "CC" but keeps any intermediary block built above.
                fe.FatturaElettronicaHeader.SoggettoEmittente = "CC";
                fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
            }

            // Returns the mutated input instance.
            return fe;
        }

        /// <summary>
        /// For the ClasseFE12 types, makes each line's Quantita agree with its PrezzoUnitario. A
        /// zero unit price forces quantity 0.00, and a non-zero price with zero quantity takes its
        /// quantity from ImpostaValore. Lines where both values are non-zero are left alone. Only
        /// FatturaElettronicaBody[0] is visited, and its DatiBeniServizi and DettaglioLinee are
        /// read without null checks.
        /// </summary>
        private ClasseFE12.FatturaElettronicaType CtrServizi(ClasseFE12.FatturaElettronicaType fe)
        {
            // i is the argument handed to ImpostaValore; nothing in the loop changes it, so each
            // call receives 1.
            int i = 1;
            // The loop sets properties on each line object rather than replacing array entries, so
            // enumerating DettaglioLinee while writing is allowed.
            foreach (ClasseFE12.DettaglioLineeType DettaglioLinea in fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee)
            {
                // Decimal equality ignores scale, so a price stored as 0.00 also counts as zero.
                // Example: price 0 with Quantita 3 becomes 0.00; price 12.50 with Quantita 0 gets
                // ImpostaValore(1); price 12.50 with Quantita 2 is unchanged.
                if (DettaglioLinea.PrezzoUnitario == decimal.Zero)
                    DettaglioLinea.Quantita = 0.00m;
                else
                {
                    // Reached only for a non-zero price; a line that already has a quantity keeps
                    // it.
                    if (DettaglioLinea.Quantita == decimal.Zero)
                        DettaglioLinea.Quantita = ImpostaValore(i);
                }
            }
            // Returns the same fe with its first body's lines adjusted in place.
            return fe;
        }

        /// <summary>
        /// Same rule as the ClasseFE12 overload, applied to the ClasseFE121 line types.
        /// </summary>
        private ClasseFE121.FatturaElettronicaType CtrServizi(ClasseFE121.FatturaElettronicaType fe)
        {
            int i = 1;
            foreach (ClasseFE121.DettaglioLineeType DettaglioLinea in fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee)
            {
                // Zero price wins over any quantity: for example, price 0 with Quantita 5 becomes
                // 0.00 before the quantity is ever checked.
                if (DettaglioLinea.PrezzoUnitario == decimal.Zero)
                    DettaglioLinea.Quantita = 0.00m;
                else
                {
                    // For a non-zero price and zero quantity, ImpostaValore(i) supplies the
                    // quantity, with i still 1.
                    if (DettaglioLinea.Quantita == decimal.Zero)
                        DettaglioLinea.Quantita = ImpostaValore(i);
                }
            }
            return fe;
        }

        /// <summary>
        /// Same rule again for the ClasseFE122 types; the four CtrServizi overloads differ only in
        /// the classes they name.
        /// </summary>
        private ClasseFE122.FatturaElettronicaType CtrServizi(ClasseFE122.FatturaElettronicaType fe)
        {
            int i = 1;
            foreach (ClasseFE122.DettaglioLineeType DettaglioLinea in fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee)
            {
                // A zero price clears the quantity, so these lines carry 0.00 whatever quantity
                // they had.
                if (DettaglioLinea.PrezzoUnitario == decimal.Zero)
                    DettaglioLinea.Quantita = 0.00m;
                else
                {
                    // Only a zero quantity under a non-zero price is replaced.
                    if (DettaglioLinea.Quantita == decimal.Zero)
                        DettaglioLinea.Quantita = ImpostaValore(i);
                }
            }
            return fe;
        }

        /// <summary>
        /// This is the 1.2.3 schema version of the same line check. It processes only
        /// fe.FatturaElettronicaBody[0] and needs bridator DettaglioLinee to be non-null.
        /// </summary>
        private ClasseFE123.FatturaElettronicaType CtrServizi(ClasseFE123.FatturaElettronicaType fe)
        {
            // Follows the same price-then-quantity order as the other overloads, and i stays 1 for
            // every ImpostaValore call.
            int i = 1;
            foreach (ClasseFE123.DettaglioLineeType DettaglioLinea in fe.FatturaElettronicaBody[0].DatiBeniServizi.DettaglioLinee)
            {
                // Example: a line with PrezzoUnitario 0.00 and Quantita 1 ends with Quantita 0.00.
                if (DettaglioLinea.PrezzoUnitario == decimal.Zero)
                    DettaglioLinea.Quantita = 0.00m;
                else
                {
                    // Example: PrezzoUnitario 4 with Quantita 0 takes ImpostaValore(1);
                    // PrezzoUnitario 4 with Quantita 2 stays 2.
                    if (DettaglioLinea.Quantita == decimal.Zero)
                        DettaglioLinea.Quantita = ImpostaValore(i);
                }
            }

            // Returns the input instance after the first body's lines have been rewritten.
            return fe;
        }
    }
}
