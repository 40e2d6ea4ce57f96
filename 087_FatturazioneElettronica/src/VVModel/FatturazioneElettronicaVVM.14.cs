/*
 * Builds parts of an electronic invoice's XML object model from registry and VAT-code data. Each
 * helper exists twice with the same logic, once for the ClasseFE122 types and once for the
 * ClasseFE123 types, so a change to one needs the same change to its twin. DatiAnagrafici records
 * become name or company blocks, fiscal identifiers and addresses, and the address helpers may
 * load the full registry entry and the municipality and province lists to use a domicile address
 * instead. Other helpers build discount or surcharge entries and other management data, and set an
 * invoice line's VAT rate, nature and withholding flag. CodiceIvaRigo reports a VAT code with no
 * nature both by a message box and by clearing the shared swNatura field, and it reads the shared
 * CertificazioneFE to decide the withholding flag.
 */
using LibreriaContabilita.Model;
using Libreria;
using System;
using System.Linq;
using System.Linq.Expressions;
using FatturazioneElettronica.ClasseFE122;
using System.Xml.Serialization;
using System.Resources;
using System.Windows;
using LibreriaContabilita.DataAccess;
using FatturazioneElettronica.Model;
using System.Xml.XPath;
using OpenPop.Mime;
using System.Net.Security;
using System.Security.Cryptography.X509Certificates;
using System.Net.Sockets;
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;


namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Items and ItemsElementName are parallel three-slot arrays, where each value's slot
        /// matches the slot of the choice that names it: slot 0 is Nome, slot 1 is Denominazione
        /// and slot 2 is Cognome. Only one branch is filled, so the other slots stay null. For
        /// example, a natural person gets Nome in slot 0, Cognome in slot 2 and null in slot 1. The
        /// name is taken from the record's Nome and Cognome fields, each passed through
        /// ctrDescrizione.
        /// </summary>
        private AnagraficaType ImpostaDatiAnagrafici122(Model.DatiAnagrafici datianagrafici)
        {
            AnagraficaType datianagraficitrasmittente = new AnagraficaType();
            datianagraficitrasmittente.Items = new string[3];
            datianagraficitrasmittente.ItemsElementName = new ItemsChoiceType[3];

            // A subject type that PersonaFisica accepts still takes the company-name branch when
            // it is "02". Any other type PersonaFisica rejects also goes to Denominazione.
            if (GestioneAnagrafica.Varie.PersonaFisica(datianagrafici.TipoSoggetto) && datianagrafici.TipoSoggetto != "02")
            {
                datianagraficitrasmittente.Items[2] = ctrDescrizione(datianagrafici.Cognome);
                datianagraficitrasmittente.ItemsElementName[2] = ItemsChoiceType.Cognome;
                datianagraficitrasmittente.Items[0] = ctrDescrizione(datianagrafici.Nome);
                datianagraficitrasmittente.ItemsElementName[0] = ItemsChoiceType.Nome;
            }
            else
            {
                datianagraficitrasmittente.Items[1] = ctrDescrizione(datianagrafici.RagionprineVane);
                datianagraficitrasmittente.ItemsElementName[1] = ItemsChoiceType.Denominazione;
            }

            return datianagraficitrasmittente;
        }



        /// <summary>
        /// Same slot layout and branching as ImpostaDatiAnagrafici122, but built on the ClasseFE123
        /// types.
        /// </summary>
        private FatturazioneElettronica.ClasseFE123.AnagraficaType ImpostaDatiAnagrafici123(Model.DatiAnagrafici datianagrafici)
        {
            FatturazioneElettronica.ClasseFE123.AnagraficaType datianagraficitrasmittente = new FatturazioneElettronica.ClasseFE123.AnagraficaType();
            datianagraficitrasmittente.Items = new string[3];
            datianagraficitrasmittente.ItemsElementName = new FatturazioneElettronica.ClasseFE123.ItemsChoiceType[3];

            if (GestioneAnagrafica.Varie.PersonaFisica(datianagrafici.TipoSoggetto) && datianagrafici.TipoSoggetto != "02")
            {
                datianagraficitrasmittente.Items[2] = ctrDescrizione(datianagrafici.Cognome);
                datianagraficitrasmittente.ItemsElementName[2] = FatturazioneElettronica.ClasseFE123.ItemsChoiceType.Cognome;
                datianagraficitrasmittente.Items[0] = ctrDescrizione(datianagrafici.Nome);
                datianagraficitrasmittente.ItemsElementName[0] = FatturazioneElettronica.ClasseFE123.ItemsChoiceType.Nome;
            }
            else
            {
                datianagraficitrasmittente.Items[1] = ctrDescrizione(datianagrafici.RagionprineVane);
                datianagraficitrasmittente.ItemsElementName[1] = FatturazioneElettronica.ClasseFE123.ItemsChoiceType.Denominazione;
            }

            return datianagraficitrasmittente;
        }

        /// <summary>
        /// Has a side effect on its argument: a VAT number starting with "IT" in any case is
        /// written back into datiAnagrafici without those two characters. For example,
        /// "it01234567890" becomes "01234567890" both in the result and in the caller's record. The
        /// upper-casing is used only for the test. ComuneLegale must be non-null, because
        /// StartsWith is called on it directly.
        /// </summary>
        private IdFiscaleType ImpostaIdFiscaleIVA122(Model.DatiAnagrafici datiAnagrafici)
        {
            IdFiscaleType datiidfis = new IdFiscaleType();
            datiidfis.IdPaese = LeggiNazione(datiAnagrafici.ComuneLegale, datiAnagrafici.CodiceIso2);

            if (!datiAnagrafici.ComuneLegale.StartsWith("Z") && !String.IsNullOrEmpty(datiAnagrafici.PartitaIva))
            {
                if (datiAnagrafici.PartitaIva.ToUpper().StartsWith("IT"))
                    datiAnagrafici.PartitaIva = datiAnagrafici.PartitaIva.Substring(2);
            }

            // IdCodice first takes the VAT number as it is, even when it is empty or null. Only
            // the case of a "Z" municipality with no VAT number replaces it below.
            datiidfis.IdCodice = datiAnagrafici.PartitaIva;
            // A foreign subject with no VAT number gets the company name as IdCodice, cut to bridator
            // first 28 characters. RagionprineVane must not be null on this path.
            if (datiAnagrafici.ComuneLegale.StartsWith("Z") && String.IsNullOrEmpty(datiAnagrafici.PartitaIva))
            {
                string ragsoc = datiAnagrafici.RagionprineVane;
                // For a "CON" origin, every character that is not a letter or digit is dropped
                // before the 28-character cut. The cut therefore counts only the characters that
                // are kept.
                if (Provenienza == "CON") ragsoc = RagionprineVaneLettereNumeri(ragsoc);

                // Example: a 30-character name keeps its first 28 characters. A 28-character name
                // is used whole.
                if (ragsoc.Length > 28)
                    datiidfis.IdCodice = ragsoc.Substring(0, 28);
                else
                    datiidfis.IdCodice = ragsoc;
            }

            return datiidfis;
        }

        /// <summary>
        /// Same rules and the same write-back of the stripped VAT number into the caller's record
        /// as ImpostaIdFiscaleIVA122, but for the ClasseFE123 types.
        /// </summary>
        private FatturazioneElettronica.ClasseFE123.IdFiscaleType ImpostaIdFiscaleIVA123(Model.DatiAnagrafici datiAnagrafici)
        {
            FatturazioneElettronica.ClasseFE123.IdFiscaleType datiidfis = new FatturazioneElettronica.ClasseFE123.IdFiscaleType();
            datiidfis.IdPaese = LeggiNazione(datiAnagrafici.ComuneLegale, datiAnagrafici.CodiceIso2);

            if (!datiAnagrafici.ComuneLegale.StartsWith("Z") && !String.IsNullOrEmpty(datiAnagrafici.PartitaIva))
            {
                if (datiAnagrafici.PartitaIva.ToUpper().StartsWith("IT"))
                    datiAnagrafici.PartitaIva = datiAnagrafici.PartitaIva.Substring(2);
            }

            datiidfis.IdCodice = datiAnagrafici.PartitaIva;
            if (datiAnagrafici.ComuneLegale.StartsWith("Z") && String.IsNullOrEmpty(datiAnagrafici.PartitaIva))
            {
                string ragsoc = datiAnagrafici.RagionprineVane;
                if (Provenienza == "CON") ragsoc = RagionprineVaneLettereNumeri(ragsoc);

                if (ragsoc.Length > 28)
                    datiidfis.IdCodice = ragsoc.Substring(0, 28);
                else
                    datiidfis.IdCodice = ragsoc;
            }

            return datiidfis;
        }

        /// <summary>
        /// Copies only the characters that Char.IsLetterOrDigit accepts, in their original order.
        /// Accented letters and digits from other scripts therefore survive. For example, "A.B.
        /// &amp; C. S.r.l." gives "ABCSrl". An empty input gives an empty string, and a null input
        /// throws at ToCharArray.
        /// </summary>
        private string RagionprineVaneLettereNumeri(string ragsoc)
        {
            string rs = string.Empty;
            char[] y = ragsoc.ToCharArray();
            for (int i = 0; i < ragsoc.Length; i++)
            {
                if (Char.IsLetterOrDigit(y[i]))
                    rs = rs + y[i].ToString();
            }

            return rs;
        }

        /// <summary>
        /// Chooses between two sources. The domicile address from the full registry entry is used
        /// only for a natural person with an IdAnagrafica whose domicile has an address, a
        /// municipality and a CAP that is not null or zero. Any other case uses the legal address
        /// carried by datianagrafici.
        /// </summary>
        private IndirizzoType ImpostaIndirizzo122(Model.DatiAnagrafici datianagrafici)
        {
            IndirizzoType tr_stabstab = new IndirizzoType();
            GestioneAnagrafica.Model.Anagrafica anagrafica = null;

            bool swIndirizzoAlt = false;
            // Unlike the name helpers, this test does not exclude subject type "02".
            if (GestioneAnagrafica.Varie.PersonaFisica(datianagrafici.TipoSoggetto) && datianagrafici.IdAnagrafica != null)
            {
                anagrafica = GestioneAnagraficaProvider.GetAnagrafica(datianagrafici.IdAnagrafica.Value);
                // GetAnagrafica is called whenever the person test passes. Its result is used here
                // without a null check.
                if (!String.IsNullOrEmpty(anagrafica.IndirizzoDomicilio) && !String.IsNullOrEmpty(anagrafica.ComuneDomicilio) && !anagrafica.CapDomicilio.IsNullOrZero())
                    swIndirizzoAlt = true;
            }

            if (!swIndirizzoAlt)
            {
                tr_stabstab.Indirizzo = ctrDescrizione(datianagrafici.Indirizzo);
                // CAP is copied, trimmed, only when both CAP and municipality are present and the
                // municipality code does not start with "Z". If none of the conditions here or on
                // the next line apply, CAP is left unset.
                if (!String.IsNullOrEmpty(datianagrafici.Cap) && !String.IsNullOrEmpty(datianagrafici.ComuneLegale) && !datianagrafici.ComuneLegale.StartsWith("Z"))
                    tr_stabstab.CAP = datianagrafici.Cap.Trim();
                // ComuneLegale must be non-null at this point. An empty string passes this test
                // and reaches the placeholder branch below.
                if (datianagrafici.ComuneLegale.StartsWith("Z")) tr_stabstab.CAP = "00000";
                if (!String.IsNullOrEmpty(datianagrafici.ComuneLegale))
                {
                    // Comune is filled from the Localita description, not from the code. Provincia
                    // is filled only for municipality codes that do not start with "Z".
                    tr_stabstab.Comune = datianagrafici.Localita;
                    tr_stabstab.Nazione = LeggiNazione(datianagrafici.ComuneLegale, datianagrafici.CodiceIso2);
                    if (!datianagrafici.ComuneLegale.StartsWith("Z")) tr_stabstab.Provincia = datianagrafici.CodiceAuto;
                }
                else
                {
                    // Placeholder values are used when the legal municipality code is empty.
                    tr_stabstab.Comune = "Dato assente";
                    tr_stabstab.Provincia = "DA";
                    tr_stabstab.Nazione = "IT";
                }
            }
            else
            {
                tr_stabstab.Indirizzo = ctrDescrizione(anagrafica.IndirizzoDomicilio);
                if (!anagrafica.CapDomicilio.IsNullOrZero() && !String.IsNullOrEmpty(anagrafica.ComuneDomicilio) && !anagrafica.ComuneDomicilio.StartsWith("Z"))
                    tr_stabstab.CAP = anagrafica.CapDomicilio.Value.ToString().Trim();
                if (anagrafica.ComuneDomicilio.StartsWith("Z")) tr_stabstab.CAP = "00000";
                if (!String.IsNullOrEmpty(anagrafica.ComuneDomicilio))
                {
                    // First throws InvalidOperationException when no municipality in the list has
                    // this cadastral code. The matched entry supplies the ISO code for the country
                    // and the province id.
                    var comune = RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == anagrafica.ComuneDomicilio);
                    tr_stabstab.Comune = anagrafica.DescrizioneComuneDomicilio;
                    tr_stabstab.Nazione = LeggiNazione(anagrafica.ComuneDomicilio, comune.CodiceIso2);
                    if (!anagrafica.ComuneDomicilio.StartsWith("Z"))
                    {
                        // The province is looked up by the municipality's IdProvincia, and First
                        // throws if no province matches. Only its CodiceAuto is kept.
                        var proviref = RicercaComuneProvider.ListaProvince.First(x => x.Id == comune.IdProvincia);
                        tr_stabstab.Provincia = proviref.CodiceAuto;
                    }
                }
                else
                {
                    tr_stabstab.Comune = "Dato assente";
                    tr_stabstab.Provincia = "DA";
                    tr_stabstab.Nazione = "IT";
                }
            }

            return tr_stabstab;
        }

        /// <summary>
        /// Same choice between domicile and legal address, with the same lookups, as
        /// ImpostaIndirizzo122, but for the ClasseFE123 types.
        /// </summary>
        private FatturazioneElettronica.ClasseFE123.IndirizzoType ImpostaIndirizzo123(Model.DatiAnagrafici datianagrafici)
        {
            FatturazioneElettronica.ClasseFE123.IndirizzoType tr_stabstab = new FatturazioneElettronica.ClasseFE123.IndirizzoType();
            GestioneAnagrafica.Model.Anagrafica anagrafica = null;

            bool swIndirizzoAlt = false;
            if (GestioneAnagrafica.Varie.PersonaFisica(datianagrafici.TipoSoggetto) && datianagrafici.IdAnagrafica != null)
            {
                anagrafica = GestioneAnagraficaProvider.GetAnagrafica(datianagrafici.IdAnagrafica.Value);
                if (!String.IsNullOrEmpty(anagrafica.IndirizzoDomicilio) && !String.IsNullOrEmpty(anagrafica.ComuneDomicilio) && !anagrafica.CapDomicilio.IsNullOrZero())
                    swIndirizzoAlt = true;
            }

            if (!swIndirizzoAlt)
            {
                tr_stabstab.Indirizzo = ctrDescrizione(datianagrafici.Indirizzo);
                if (!String.IsNullOrEmpty(datianagrafici.Cap) && !String.IsNullOrEmpty(datianagrafici.ComuneLegale) && !datianagrafici.ComuneLegale.StartsWith("Z"))
                    tr_stabstab.CAP = datianagrafici.Cap.Trim();
                if (datianagrafici.ComuneLegale.StartsWith("Z")) tr_stabstab.CAP = "00000";
                if (!String.IsNullOrEmpty(datianagrafici.ComuneLegale))
                {
                    tr_stabstab.Comune = datianagrafici.Localita;
                    tr_stabstab.Nazione = LeggiNazione(datianagrafici.ComuneLegale, datianagrafici.CodiceIso2);
                    if (!datianagrafici.ComuneLegale.StartsWith("Z")) tr_stabstab.Provincia = datianagrafici.CodiceAuto;
                }
                else
                {
                    tr_stabstab.Comune = "Dato assente";
                    tr_stabstab.Provincia = "DA";
                    tr_stabstab.Nazione = "IT";
                }
            }
            else
            {
                tr_stabstab.Indirizzo = ctrDescrizione(anagrafica.IndirizzoDomicilio);
                if (!anagrafica.CapDomicilio.IsNullOrZero() && !String.IsNullOrEmpty(anagrafica.ComuneDomicilio) && !anagrafica.ComuneDomicilio.StartsWith("Z"))
                    tr_stabstab.CAP = anagrafica.CapDomicilio.Value.ToString().Trim();
                if (anagrafica.ComuneDomicilio.StartsWith("Z")) tr_stabstab.CAP = "00000";
                if (!String.IsNullOrEmpty(anagrafica.ComuneDomicilio))
                {
                    var comune = RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == anagrafica.ComuneDomicilio);
                    tr_stabstab.Comune = anagrafica.DescrizioneComuneDomicilio;
                    tr_stabstab.Nazione = LeggiNazione(anagrafica.ComuneDomicilio, comune.CodiceIso2);
                    if (!anagrafica.ComuneDomicilio.StartsWith("Z"))
                    {
                        var proviref = RicercaComuneProvider.ListaProvince.First(x => x.Id == comune.IdProvincia);
                        tr_stabstab.Provincia = proviref.CodiceAuto;
                    }
                }
                else
                {
                    tr_stabstab.Comune = "Dato assente";
                    tr_stabstab.Provincia = "DA";
                    tr_stabstab.Nazione = "IT";
                }
            }

            return tr_stabstab;
        }

        /// <summary>
        /// A type other than "SC" or "MG" leaves Tipo at bridator default value. A non-zero percentage
        /// takes priority, and Importo is then left out. If the percentage is null or zero, Importo
        /// is always flagged as present, even when the amount itself is null.
        /// </summary>
        private ScontoMaggiorazioneType ImpostaSconto122(string tiposconto, decimal? percentuale, decimal? importo)
        {
            ScontoMaggiorazioneType scontomaggiorazione = new ScontoMaggiorazioneType();

            if (tiposconto == "SC") scontomaggiorazione.Tipo = TipoScontoMaggiorazioneType.SC;
            if (tiposconto == "MG") scontomaggiorazione.Tipo = TipoScontoMaggiorazioneType.MG;
            if (!percentuale.IsNullOrZero())
            {
                // The *Specified flags control whether the XML serializer writes the optional
                // element. Setting a value without setting bridator flag leaves the element out of the
                // output.
                scontomaggiorazione.Percentuale = ImpostaValore(percentuale);
                scontomaggiorazione.PercentualeSpecified = true;
            }
            else
            {
                scontomaggiorazione.Importo = ImpostaValore(importo);
                scontomaggiorazione.ImportoSpecified = true;
            }

            return scontomaggiorazione;
        }

        /// <summary>
        /// Same rules as ImpostaSconto122: a non-zero percentage wins, and otherwise Importo is
        /// always flagged as present. Tipo stays at its default for any code other than "SC" or
        /// "MG".
        /// </summary>
        private FatturazioneElettronica.ClasseFE123.ScontoMaggiorazioneType ImpostaSconto123(string tiposconto, decimal? percentuale, decimal? importo)
        {
            FatturazioneElettronica.ClasseFE123.ScontoMaggiorazioneType scontomaggiorazione = new FatturazioneElettronica.ClasseFE123.ScontoMaggiorazioneType();

            if (tiposconto == "SC") scontomaggiorazione.Tipo = FatturazioneElettronica.ClasseFE123.TipoScontoMaggiorazioneType.SC;
            if (tiposconto == "MG") scontomaggiorazione.Tipo = FatturazioneElettronica.ClasseFE123.TipoScontoMaggiorazioneType.MG;
            if (!percentuale.IsNullOrZero())
            {
                scontomaggiorazione.Percentuale = ImpostaValore(percentuale);
                scontomaggiorazione.PercentualeSpecified = true;
            }
            else
            {
                scontomaggiorazione.Importo = ImpostaValore(importo);
                scontomaggiorazione.ImportoSpecified = true;
            }

            return scontomaggiorazione;
        }

        /// <summary>
        /// TipoDato is always set. RiferimentoTesto is set only for non-empty text, and the number
        /// and date elements are written only when their Specified flags are raised below.
        /// </summary>
        private AltriDatiGestionaliType AltriDati122(string tipo, string riferimento, string riferimentonumero, DateTime? riferimentodata)
        {
            AltriDatiGestionaliType altridati = new AltriDatiGestionaliType();
            altridati.TipoDato = tipo;
            if (!String.IsNullOrEmpty(riferimento))
            {
                altridati.RiferimentoTesto = riferimento;
            }

            if (!String.IsNullOrEmpty(riferimentonumero))
            {
                // Convert.ToDecimal parses with the current culture and throws FormatException on
                // text that is not a number. Under an Italian culture, for example, "1,5" gives
                // 1.5.
                altridati.RiferimentoNumero = Convert.ToDecimal(riferimentonumero);
                altridati.RiferimentoNumeroSpecified = true;
            }

            // The date is emitted only when IsNullOrZero rejects it.
            if (!riferimentodata.IsNullOrZero())
            {
                altridati.RiferimentoData = riferimentodata.Value;
                altridati.RiferimentoDataSpecified = true;
            }

            return altridati;
        }

        /// <summary>
        /// Same mapping and the same culture-dependent number parsing as AltriDati122, but for the
        /// ClasseFE123 types.
        /// </summary>
        private FatturazioneElettronica.ClasseFE123.AltriDatiGestionaliType AltriDati123(string tipo, string riferimento, string riferimentonumero, DateTime? riferimentodata)
        {
            FatturazioneElettronica.ClasseFE123.AltriDatiGestionaliType altridati = new FatturazioneElettronica.ClasseFE123.AltriDatiGestionaliType();
            altridati.TipoDato = tipo;
            if (!String.IsNullOrEmpty(riferimento))
            {
                altridati.RiferimentoTesto = riferimento;
            }

            if (!String.IsNullOrEmpty(riferimentonumero))
            {
                altridati.RiferimentoNumero = Convert.ToDecimal(riferimentonumero);
                altridati.RiferimentoNumeroSpecified = true;
            }

            if (!riferimentodata.IsNullOrZero())
            {
                altridati.RiferimentoData = riferimentodata.Value;
                altridati.RiferimentoDataSpecified = true;
            }

            return altridati;
        }

        /// <summary>
        /// Loads the VAT code and fills the line in place. A non-zero rate is used only when
        /// AgenziaViaggi is empty. Any other code gives a rate of 0, and then it needs a nature.
        /// </summary>
        private void CodiceIvaRigo(DettaglioLineeType dettagliorigo, string IvaCodice)
        {
            Codiciiva codiva = ArchiviProvider.GetCodiciIva(IvaCodice);
            if (!codiva.Aliquota.IsNullOrZero() && String.IsNullOrEmpty(codiva.AgenziaViaggi))
                dettagliorigo.AliquotaIVA = codiva.Aliquota.Value;
            else
            {
                dettagliorigo.AliquotaIVA = 0.00M;
                if (String.IsNullOrEmpty(codiva.Natura))
                {
                    // A missing nature does not stop the work. The line is left with no Natura,
                    // and swNatura is cleared, and this method never sets it back to true.
                    MessageBox.Show("Manca natura su codice IVA " + codiva.Codice, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                        MessageBoxImage.Error);
                    swNatura = false;
                }
                else
                {
                    // Enum.Parse matches the stored nature text against the NaturaType member
                    // names, case-sensitively. It throws ArgumentException when there is no match.
                    dettagliorigo.Natura = (NaturaType)Enum.Parse(typeof(NaturaType), codiva.Natura);
                    dettagliorigo.NaturaSpecified = true;
                }
            }
            // The withholding flag is raised only when all of these hold: the VAT code asks for
            // withholding, CertificazioneFE is loaded with a non-zero Id, and its RitenutaAcconto
            // is not null or zero.
            if (codiva.swCalcoloRitenuta == true && CertificazioneFE != null && CertificazioneFE.Id != 0 && !CertificazioneFE.RitenutaAcconto.IsNullOrZero())
            {
                dettagliorigo.Ritenuta = RitenutaType.SI;
                dettagliorigo.RitenutaSpecified = true;
            }

        }

        /// <summary>
        /// Overload with the same rate, nature, message and withholding rules as the
        /// DettaglioLineeType version, but for the ClasseFE123 line type. It also shares the same
        /// swNatura and CertificazioneFE fields.
        /// </summary>
        private void CodiceIvaRigo(FatturazioneElettronica.ClasseFE123.DettaglioLineeType dettagliorigo, string IvaCodice)
        {
            Codiciiva codiva = ArchiviProvider.GetCodiciIva(IvaCodice);
            if (!codiva.Aliquota.IsNullOrZero() && String.IsNullOrEmpty(codiva.AgenziaViaggi))
                dettagliorigo.AliquotaIVA = codiva.Aliquota.Value;
            else
            {
                dettagliorigo.AliquotaIVA = 0.00M;
                if (String.IsNullOrEmpty(codiva.Natura))
                {
                    MessageBox.Show("Manca natura su codice IVA " + codiva.Codice, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                        MessageBoxImage.Error);
                    swNatura = false;
                }
                else
                {
                    dettagliorigo.Natura = (FatturazioneElettronica.ClasseFE123.NaturaType)Enum.Parse(typeof(FatturazioneElettronica.ClasseFE123.NaturaType), codiva.Natura);
                    dettagliorigo.NaturaSpecified = true;
                }
            }
            if (codiva.swCalcoloRitenuta == true && CertificazioneFE != null && CertificazioneFE.Id != 0 && !CertificazioneFE.RitenutaAcconto.IsNullOrZero())
            {
                dettagliorigo.Ritenuta = FatturazioneElettronica.ClasseFE123.RitenutaType.SI;
                dettagliorigo.RitenutaSpecified = true;
            }

        }
    }
}
