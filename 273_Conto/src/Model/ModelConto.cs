/*
 * Holds the data of a till document as bindable objects. A Cassa header carries collections of
 * Cassadettaglio, Cassaiva, Cassaincassi, Partite, Cassaacconti and Addebiti objects, plus links
 * to Anagrafica records and to Datife e-invoice data, which in turn lists Datifedocumenti. Each
 * property setter that writes a backing field then calls OnPropertyChanged with its own name, and
 * a few also notify a derived property so bound views re-read it. Most classes implement
 * IDataErrorInfo through a string indexer that re-runs every required-field rule on each call,
 * sets the inherited IsValid flag for the whole object and returns a message only for the column
 * asked about. Nothing here loads, saves or computes totals, and no parent sets the link ids of
 * its children.
 */
using System;
using System.Collections.Generic;
using System.Xml.Serialization;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using Libreria;
using Controlli;
using System.ComponentModel.DataAnnotations;
using GestioneAnagrafica.Model;
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;

namespace Conto.Model
{
    /// <summary>
    /// Receipt or invoice header with bridator lines, VAT rows, payments, suspended items, deposits and
    /// charges; required fields are reported through IDataErrorInfo.
    /// </summary>
    public class Cassa : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Inside this class these fields are written only through their matching properties, so
        /// every change also calls OnPropertyChanged; assigning a field directly would skip that
        /// call and bound controls would keep the old value.
        /// </summary>
        int id;
        string tipodocumento;
        DateTime datadocumento;
        int numerodocumento;
        byte sezionale;
        byte numerocassa;
        /// <summary>
        /// The nullable ids are optional links where null means no linked record. The indexer
        /// checks none of them, so a header with every one of them null can still be valid.
        /// </summary>
        int? idanagraficaintestatario;
        int? idanagraficareferente;
        int? idcliente;
        bool? swdifferito;
        decimal? importodifferito;
        string camera;
        short? numeroospiti;
        string tipofatturazione;
        string numerofiscale;
        string tipocalcolo;
        string utente;
        DateTime dataregistrazione;
        byte? numerogratuita;
        decimal? sconto;
        decimal? totaledocumento;
        decimal? scontocassa;
        decimal? corrispettivononpagato;
        DateTime? dataarrivo;
        DateTime? datapartenza;
        byte? contoacconto;
        string note;
        decimal? tassasoggiorno;
        /// <summary>
        /// Although not nullable, this id takes no part in validation, so its default of zero
        /// passes the indexer unchanged.
        /// </summary>
        int idstrutturaricettiva;
        int? idprenotazioni;
        int? idcomponentepagante;
        int? idcarta;
        int? iddatife;
        int? numeroscontrino;
        int? numerochiusuraregcassa;
        string matricolaregcassa;
        string codicebonus;
        decimal? importobonus;
        string codicelotteria;
        byte conto;
        /// <summary>
        /// The collection fields are never created in this class: the constructor builds only
        /// Camere, so ListaDettaglio and the other lists stay null until a caller assigns them.
        /// </summary>
        ObservableCollection<Cassadettaglio> listadettaglio;
        ObservableCollection<Cassaiva> listaiva;
        ObservableCollection<Cassaincassi> listaincassi;
        ObservableCollection<Partite> listasospesi;
        ObservableCollection<Cassaacconti> listaacconti;
        /// <summary>
        /// Intestatario and Referente are kept apart from IdAnagraficaIntestatario and
        /// IdAnagraficaReferente: setting an object does not update the matching id, and setting an
        /// id does not load or clear the object.
        /// </summary>
        Anagrafica intestatario;
        Anagrafica referente;
        string addebito;
        ObservableCollection<Addebiti> listaaddebiti;
        decimal? acconto;
        decimal? caparradeposito;
        decimal? totalecomplessivo;
        decimal? nettoapagare;
        /// <summary>
        /// Starts true because the constructor sets swNonStampato, which also makes swTipoDocumento
        /// true for a new header.
        /// </summary>
        bool swnonstampato;
        Destinatari destinatario;
        ObservableCollection<Destinatari> listacomponentitassasoggiorno;
        Datife datife;
        Datifedocumenti datifedoc;
        decimal? ammontaremance;

        /// <summary>
        /// Id is not among the indexer's rules, so a header that has not been given an id yet, with
        /// Id zero, is not reported as invalid for it.
        /// </summary>
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Assigning TipoDocumento here notifies only TipoDocumento itself; the bound swRF and swFT
        /// toggles are re-read only when one of their own setters runs, because those are the only
        /// places that notify both.
        /// </summary>
        public string TipoDocumento
        {
            get { return tipodocumento; }
            set
            {
                tipodocumento = value;
                OnPropertyChanged("TipoDocumento");
            }
        }

        /// <summary>
        /// An unset DateTime holds DateTime.MinValue, which the indexer treats as missing, so the
        /// date must be assigned before the header validates.
        /// </summary>
        public DateTime DataDocumento
        {
            get { return datadocumento; }
            set
            {
                datadocumento = value;
                OnPropertyChanged("DataDocumento");
            }
        }

        /// <summary>
        /// Only zero fails the required check; a negative number passes because nothing else limits
        /// the range.
        /// </summary>
        public int NumeroDocumento
        {
            get { return numerodocumento; }
            set
            {
                numerodocumento = value;
                OnPropertyChanged("NumeroDocumento");
            }
        }

        /// <summary>
        /// A byte of zero fails validation, so the valid range is 1 to 255; the constructor sets 1
        /// so a new header passes this rule from the start.
        /// </summary>
        public byte Sezionale
        {
            get { return sezionale; }
            set
            {
                sezionale = value;
                OnPropertyChanged("Sezionale");
            }
        }

        /// <summary>
        /// Same rule as Sezionale: zero fails, 1 to 255 pass, and the constructor starts it at 1.
        /// </summary>
        public byte NumeroCassa
        {
            get { return numerocassa; }
            set
            {
                numerocassa = value;
                OnPropertyChanged("NumeroCassa");
            }
        }

        public int? IdAnagraficaIntestatario
        {
            get { return idanagraficaintestatario; }
            set
            {
                idanagraficaintestatario = value;
                OnPropertyChanged("IdAnagraficaIntestatario");
            }
        }

        public int? IdAnagraficaReferente
        {
            get { return idanagraficareferente; }
            set
            {
                idanagraficareferente = value;
                OnPropertyChanged("IdAnagraficaReferente");
            }
        }

        public int? IdCliente
        {
            get { return idcliente; }
            set
            {
                idcliente = value;
                OnPropertyChanged("IdCliente");
            }
        }

        /// <summary>
        /// swTipoDocumento compares this with true, so null and false behave alike there and only
        /// true counts.
        /// </summary>
        public bool? swDifferito
        {
            get { return swdifferito; }
            set
            {
                swdifferito = value;
                OnPropertyChanged("swDifferito");
                // swTipoDocumento is computed from swDifferito, so bridator notification is raised here
                // as well; without it a bound control would keep the old state after the deferred
                // flag changes.
                OnPropertyChanged("swTipoDocumento");
            }
        }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? ImportoDifferito
        {
            get { return importodifferito; }
            set
            {
                importodifferito = value;
                OnPropertyChanged("ImportoDifferito");
            }
        }

        [LunghezzaMax(20)]
        public string Camera
        {
            get { return camera; }
            set
            {
                camera = value;
                OnPropertyChanged("Camera");
            }
        }

        public short? NumeroOspiti
        {
            get { return numeroospiti; }
            set
            {
                numeroospiti = value;
                OnPropertyChanged("NumeroOspiti");
            }
        }

        [LunghezzaMax(1)]
        public string TipoFatturazione
        {
            get { return tipofatturazione; }
            set
            {
                tipofatturazione = value;
                OnPropertyChanged("TipoFatturazione");
            }
        }

        [LunghezzaMax(25)]
        public string NumeroFiscale
        {
            get { return numerofiscale; }
            set
            {
                numerofiscale = value;
                OnPropertyChanged("NumeroFiscale");
            }
        }

        /// <summary>
        /// Required by the indexer: both null and an empty string fail the check, because it uses
        /// String.IsNullOrEmpty.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoCalcolo
        {
            get { return tipocalcolo; }
            set
            {
                tipocalcolo = value;
                OnPropertyChanged("TipoCalcolo");
            }
        }

        /// <summary>
        /// Required by the indexer with the same null-or-empty test; nothing in this class fills
        /// it, so a new header fails this rule until a caller sets it.
        /// </summary>
        [LunghezzaMax(20)]
        public string Utente
        {
            get { return utente; }
            set
            {
                utente = value;
                OnPropertyChanged("Utente");
            }
        }

        /// <summary>
        /// Not set by the constructor, so a new header fails this rule until DataRegistrazione is
        /// assigned a value other than DateTime.MinValue.
        /// </summary>
        public DateTime DataRegistrazione
        {
            get { return dataregistrazione; }
            set
            {
                dataregistrazione = value;
                OnPropertyChanged("DataRegistrazione");
            }
        }

        public byte? NumeroGratuita
        {
            get { return numerogratuita; }
            set
            {
                numerogratuita = value;
                OnPropertyChanged("NumeroGratuita");
            }
        }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Sconto
        {
            get { return sconto; }
            set
            {
                sconto = value;
                OnPropertyChanged("Sconto");
            }
        }

        /// <summary>
        /// Stored exactly as given; no code in these classes sums ListaDettaglio or ListaIva into
        /// this total, so whoever changes the lines must update it.
        /// </summary>
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? TotaleDocumento
        {
            get { return totaledocumento; }
            set
            {
                totaledocumento = value;
                OnPropertyChanged("TotaleDocumento");
            }
        }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? ScontoCassa
        {
            get { return scontocassa; }
            set
            {
                scontocassa = value;
                OnPropertyChanged("ScontoCassa");
            }
        }

        [CifreIntere(6), CifreDecimali(2)]
        public decimal? CorrispettivoNonPagato
        {
            get { return corrispettivononpagato; }
            set
            {
                corrispettivononpagato = value;
                OnPropertyChanged("CorrispettivoNonPagato");
            }
        }

        public DateTime? DataArrivo
        {
            get { return dataarrivo; }
            set
            {
                dataarrivo = value;
                OnPropertyChanged("DataArrivo");
            }
        }

        public DateTime? DataPartenza
        {
            get { return datapartenza; }
            set
            {
                datapartenza = value;
                OnPropertyChanged("DataPartenza");
            }
        }

        public byte? ContoAcconto
        {
            get { return contoacconto; }
            set
            {
                contoacconto = value;
                OnPropertyChanged("ContoAcconto");
            }
        }

        public string Note
        {
            get { return note; }
            set
            {
                note = value;
                OnPropertyChanged("Note");
            }
        }

        public decimal? TassaSoggiorno
        {
            get { return tassasoggiorno; }
            set
            {
                tassasoggiorno = value;
                OnPropertyChanged("TassaSoggiorno");
            }
        }

        public int IdStrutturaRicettiva
        {
            get { return idstrutturaricettiva; }
            set
            {
                idstrutturaricettiva = value;
                OnPropertyChanged("IdStrutturaRicettiva");
            }
        }

        public int? IdPrenotazioni
        {
            get { return idprenotazioni; }
            set
            {
                idprenotazioni = value;
                OnPropertyChanged("IdPrenotazioni");
            }
        }

        public int? IdComponentePagante
        {
            get { return idcomponentepagante; }
            set
            {
                idcomponentepagante = value;
                OnPropertyChanged("IdComponentePagante");
            }
        }

        public int? IdCarta
        {
            get { return idcarta; }
            set
            {
                idcarta = value;
                OnPropertyChanged("IdCarta");
            }
        }

        public int? IdDatiFe
        {
            get { return iddatife; }
            set
            {
                iddatife = value;
                OnPropertyChanged("IdDatiFe");
            }
        }

        public int? NumeroScontrino
        {
            get { return numeroscontrino; }
            set
            {
                numeroscontrino = value;
                OnPropertyChanged("NumeroScontrino");
            }
        }

        public int? NumeroChiusuraRegCassa
        {
            get { return numerochiusuraregcassa; }
            set
            {
                numerochiusuraregcassa = value;
                OnPropertyChanged("NumeroChiusuraRegCassa");
            }
        }
        public string MatricolaRegCassa
        {
            get { return matricolaregcassa; }
            set
            {
                matricolaregcassa = value;
                OnPropertyChanged("MatricolaRegCassa");
            }
        }
        public string CodiceBonus
        {
            get { return codicebonus; }
            set
            {
                codicebonus = value;
                OnPropertyChanged("CodiceBonus");
            }
        }

        public decimal? ImportoBonus
        {
            get { return importobonus; }
            set
            {
                importobonus = value;
                OnPropertyChanged("ImportoBonus");
            }
        }

        public string CodiceLotteria
        {
            get { return codicelotteria; }
            set
            {
                codicelotteria = value;
                OnPropertyChanged("CodiceLotteria");
            }
        }

        /// <summary>
        /// IDataErrorInfo.Error always returns null, so object-level errors are never shown; all
        /// messages come from the per-column indexer below.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Every call runs all eight rules whatever columnName is, and at most one rule can set
        /// msg, the one whose column matches. For example, on a new Cassa the call for "Sezionale"
        /// returns null because Sezionale is 1. IsValid still ends false, because the dates,
        /// NumeroDocumento, TipoCalcolo and Utente are unset.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset first and then cleared by any failing rule, so bridator value is
                // only meaningful after this indexer has run.
                IsValid = true;
                // The same message text is used for every required field; a column name with no
                // rule, or one whose rule passes, leaves msg null.
                string msgErrore = "Campo obbligatorio";
                string msg = null;

                // String.IsNullOrEmpty makes null and "" fail alike, while a string of spaces
                // passes.
                if (String.IsNullOrEmpty(TipoDocumento))
                {
                    IsValid = false;
                    if (columnName == "TipoDocumento")
                        msg = msgErrore;
                }
                if (DataDocumento == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataDocumento")
                        msg = msgErrore;
                }
                // The numeric rules test only for zero, the default of an unassigned value type,
                // so they detect "never set" rather than a valid range.
                if (NumeroDocumento == 0)
                {
                    IsValid = false;
                    if (columnName == "NumeroDocumento")
                        msg = msgErrore;
                }
                if (Sezionale == 0)
                {
                    IsValid = false;
                    if (columnName == "Sezionale")
                        msg = msgErrore;
                }
                if (NumeroCassa == 0)
                {
                    IsValid = false;
                    if (columnName == "NumeroCassa")
                        msg = msgErrore;
                }
                if (String.IsNullOrEmpty(TipoCalcolo))
                {
                    IsValid = false;
                    if (columnName == "TipoCalcolo")
                        msg = msgErrore;
                }
                if (String.IsNullOrEmpty(Utente))
                {
                    IsValid = false;
                    if (columnName == "Utente")
                        msg = msgErrore;
                }
                if (DataRegistrazione == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataRegistrazione")
                        msg = msgErrore;
                }
                // Returning null is how IDataErrorInfo reports a valid column, so bound controls
                // show an error only for the column that was queried.
                return msg;
            }
        }

        public byte Conto
        {
            get { return conto; }
            set
            {
                conto = value;
                OnPropertyChanged("Conto");
            }
        }

        /// <summary>
        /// The list is replaced as a whole here; changes inside an existing ObservableCollection
        /// are raised by the collection itself, not by this setter.
        /// </summary>
        public ObservableCollection<Cassadettaglio> ListaDettaglio
        {
            get { return listadettaglio; }
            set
            {
                listadettaglio = value;
                OnPropertyChanged("ListaDettaglio");
            }
        }

        public ObservableCollection<Cassaiva> ListaIva
        {
            get { return listaiva; }
            set
            {
                listaiva = value;
                OnPropertyChanged("ListaIva");
            }
        }

        public ObservableCollection<Cassaincassi> ListaIncassi
        {
            get { return listaincassi; }
            set
            {
                listaincassi = value;
                OnPropertyChanged("ListaIncassi");
            }
        }

        public ObservableCollection<Partite> ListaSospesi
        {
            get { return listasospesi; }
            set
            {
                listasospesi = value;
                OnPropertyChanged("ListaSospesi");
            }
        }

        public ObservableCollection<Cassaacconti> ListaAcconti
        {
            get { return listaacconti; }
            set
            {
                listaacconti = value;
                OnPropertyChanged("ListaAcconti");
            }
        }

        /// <summary>
        /// Holds the Anagrafica object for the header's holder; see the note on the intestatario
        /// field about keeping it in step with IdAnagraficaIntestatario.
        /// </summary>
        public Anagrafica Intestatario
        {
            get { return intestatario; }
            set
            {
                intestatario = value;
                OnPropertyChanged("Intestatario");
            }
        }

        public Anagrafica Referente
        {
            get { return referente; }
            set
            {
                referente = value;
                OnPropertyChanged("Referente");
            }
        }
        
        public string Addebito
        {
            get { return addebito; }
            set
            {
                addebito = value;
                OnPropertyChanged("Addebito");
            }
        }

        public ObservableCollection<Addebiti> ListaAddebiti
        {
            get { return listaaddebiti; }
            set
            {
                listaaddebiti = value;
                OnPropertyChanged("ListaAddebiti");
            }
        }

        /// <summary>
        /// Acconto, CaparraDeposito, TotaleComplessivo and NettoAPagare are stored values only;
        /// none of them is derived from ListaAcconti, ListaIncassi or the other collections in this
        /// class.
        /// </summary>
        public decimal? Acconto
        {
            get { return acconto; }
            set
            {
                acconto = value;
                OnPropertyChanged("Acconto");
            }
        }

        public decimal? CaparraDeposito
        {
            get { return caparradeposito; }
            set
            {
                caparradeposito = value;
                OnPropertyChanged("CaparraDeposito");
            }
        }

        public decimal? TotaleComplessivo
        {
            get { return totalecomplessivo; }
            set
            {
                totalecomplessivo = value;
                OnPropertyChanged("TotaleComplessivo");
            }
        }

        public decimal? NettoAPagare
        {
            get { return nettoapagare; }
            set
            {
                nettoapagare = value;
                OnPropertyChanged("NettoAPagare");
            }
        }

        /// <summary>
        /// True only when TipoDocumento is exactly "RF", compared with case. Any other code, or
        /// null, makes both swRF and swFT false, so a pair of radio buttons bound to them would
        /// show neither selected.
        /// </summary>
        public bool swRF
        {
            get
            {
                if (TipoDocumento == "RF")
                    return true;
                else
                    return false;
            }
            set
            {
                // Setting false does not clear the type but switches it to "FT", so the two
                // toggles act as one choice between the two codes. For example, swRF = false on a
                // header of type "RF" leaves TipoDocumento "FT" and swFT true.
                if (value)
                    TipoDocumento = "RF";
                else
                    TipoDocumento = "FT";
                // Both toggles are notified because one write to TipoDocumento changes the value
                // of each getter.
                OnPropertyChanged("swRF");
                OnPropertyChanged("swFT");
            }
        }

        /// <summary>
        /// Mirror of swRF: true only for exactly "FT". Setting it true writes "FT", and setting it
        /// false writes "RF".
        /// </summary>
        public bool swFT
        {
            get
            {
                if (TipoDocumento == "FT")
                    return true;
                else
                    return false;
            }
            set
            {
                if (value)
                    TipoDocumento = "FT";
                else
                    TipoDocumento = "RF";
                OnPropertyChanged("swRF");
                OnPropertyChanged("swFT");
            }
        }

        public bool swNonStampato
        {
            get { return swnonstampato; }
            set
            {
                swnonstampato = value;
                OnPropertyChanged("swNonStampato");
                OnPropertyChanged("swTipoDocumento");
            }
        }

        /// <summary>
        /// Read-only and computed. When swDifferito is true the result is false. When swDifferito
        /// is null or false the result follows swNonStampato: with null and true, the result is
        /// true; with false and false, it is false. The setters of both inputs notify it.
        /// </summary>
        public bool swTipoDocumento
        {
            get
            {
                if (swDifferito == true)
                    return false;
                // Only reached when swDifferito is not true, so the non-printed flag decides the
                // result alone.
                bool swnonstampa = swNonStampato;
                return swnonstampa;
            }
        }
        public Destinatari Destinatario
        {
            get { return destinatario; }
            set
            {
                destinatario = value;
                OnPropertyChanged("Destinatario");
            }
        }

        public ObservableCollection<Destinatari> ListaComponentiTassaSoggiorno
        {
            get { return listacomponentitassasoggiorno; }
            set
            {
                listacomponentitassasoggiorno = value;
                OnPropertyChanged("ListaComponentiTassaSoggiorno");
            }
        }

        /// <summary>
        /// Plain auto-property with no change notification. It starts as an empty list from the
        /// constructor, so it is only null if a caller assigns null.
        /// </summary>
        public List<string> Camere { get; set; }

        public Datife DatiFe
        {
            get { return datife; }
            set
            {
                datife = value;
                OnPropertyChanged("DatiFe");
            }
        }

        public Datifedocumenti DatiFeDoc
        {
            get { return datifedoc; }
            set
            {
                datifedoc = value;
                OnPropertyChanged("DatiFeDoc");
            }
        }

        /// <summary>
        /// Auto-property with no notification; its default of false is not changed by the
        /// constructor.
        /// </summary>
        public bool swPdf { get; set; }

        /// <summary>
        /// The defaults make the Sezionale, NumeroCassa and TipoDocumento rules pass on a new
        /// header. DataDocumento, NumeroDocumento, TipoCalcolo, Utente and DataRegistrazione are
        /// left unset, so the header is not valid until they are filled.
        /// </summary>
        public Cassa()
        {
            Sezionale = 1;
            NumeroCassa = 1;
            // Assigned through TipoDocumento rather than swRF, so only the TipoDocumento
            // notification is raised here; swRF still reads true because its getter checks the
            // code.
            TipoDocumento = "RF";
            // Going through the property also notifies swTipoDocumento, which becomes true for a
            // new header whose swDifferito is still null.
            swNonStampato = true;
            Camere = new List<string>();
        }

        /// <summary>
        /// These four auto-properties are separate from Note, raise no change notification and take
        /// no part in validation.
        /// </summary>
        public string Note1 { get; set; }

        public string Note2 { get; set; }

        public string Note3 { get; set; }

        public string Note4 { get; set; }

        /// <summary>
        /// Stored like the other amounts, with notification but no validation rule and no link to
        /// ListaIncassi.
        /// </summary>
        public decimal? AmmontareMance
        {
            get { return ammontaremance; }
            set
            {
                ammontaremance = value;
                OnPropertyChanged("AmmontareMance");
            }
        }
    }

    /// <summary>
    /// E-invoice data attached to a receipt, holding bridator related documents in ListaDocumenti.
    /// </summary>
    public class Datife : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Each field below is written only through its property setter, and the indexer checks
        /// none of them.
        /// </summary>
        int id;
        string riferimentoamministrativo;
        decimal? importobollo;
        bool? swart73;
        int? riferimentosal;
        DateTime? datafatturaprincipale;
        string numerofatturaprincipale;
        string allegati;
        ObservableCollection<Datifedocumenti> listadocumenti;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        [LunghezzaMax(20)]
        public string RiferimentoAmministrativo
        {
            get { return riferimentoamministrativo; }
            set
            {
                riferimentoamministrativo = value;
                OnPropertyChanged("RiferimentoAmministrativo");
            }
        }

        /// <summary>
        /// A nullable amount with no validation rule; null means no value has been entered.
        /// </summary>
        [CifreIntere(2),CifreDecimali(2)]
        public decimal? ImportoBollo
        {
            get { return importobollo; }
            set
            {
                importobollo = value;
                OnPropertyChanged("ImportoBollo");
            }
        }

        /// <summary>
        /// Three states: null, false and true, all accepted, since the indexer has no rules.
        /// </summary>
        public bool? swArt73
        {
            get { return swart73; }
            set
            {
                swart73 = value;
                OnPropertyChanged("swArt73");
            }
        }

        /// <summary>
        /// Nullable and not validated, so null passes.
        /// </summary>
        [CifreIntere(3)]
        public int? RiferimentoSal
        {
            get { return riferimentosal; }
            set
            {
                riferimentosal = value;
                OnPropertyChanged("RiferimentoSal");
            }
        }

        public DateTime? DataFatturaPrincipale
        {
            get { return datafatturaprincipale; }
            set
            {
                datafatturaprincipale = value;
                OnPropertyChanged("DataFatturaPrincipale");
            }
        }

        [LunghezzaMax(20)]
        public string NumeroFatturaPrincipale
        {
            get { return numerofatturaprincipale; }
            set
            {
                numerofatturaprincipale = value;
                OnPropertyChanged("NumeroFatturaPrincipale");
            }
        }

        public string Allegati
        {
            get { return allegati; }
            set
            {
                allegati = value;
                OnPropertyChanged("Allegati");
            }
        }

        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// There are no rules here. Every call sets IsValid to true and returns null whatever
        /// column is asked for, so a Datife is always reported as valid.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msgErrore = "Campo obbligatorio";
                string msg = null;
                return msg;
            }
        }

        /// <summary>
        /// Starts null and is only replaced whole. Adding a Datifedocumenti to it does not set that
        /// row's IdDatiFE, which the row's own indexer requires to be non-zero.
        /// </summary>
        public ObservableCollection<Datifedocumenti> ListaDocumenti
        {
            get { return listadocumenti; }
            set
            {
                listadocumenti = value;
                OnPropertyChanged("ListaDocumenti");
            }
        }
    }

    /// <summary>
    /// One document reference inside the e-invoice data. It stores a section, a number, an optional
    /// date and three optional codes, and its indexer requires the link id, the section and the
    /// number.
    /// </summary>
    public class Datifedocumenti : ZENRELORModel, IDataErrorInfo
    {
        int id;
        int iddatife;
        string sezione;
        string numerodocumento;
        DateTime? datadocumento;
        string codicecommessaconvenzione;
        string codicecup;
        string codicecig;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Spelled IdDatiFE here but IdDatiFe on Cassa; notifications and the indexer use this
        /// exact spelling, so bindings must match it.
        /// </summary>
        public int IdDatiFE
        {
            get { return iddatife; }
            set
            {
                iddatife = value;
                OnPropertyChanged("IdDatiFE");
            }
        }

        [LunghezzaMax(2)]
        public string Sezione
        {
            get { return sezione; }
            set
            {
                sezione = value;
                OnPropertyChanged("Sezione");
            }
        }

        [LunghezzaMax(20)]
        public string NumeroDocumento
        {
            get { return numerodocumento; }
            set
            {
                numerodocumento = value;
                OnPropertyChanged("NumeroDocumento");
            }
        }

        /// <summary>
        /// Nullable and not required here, unlike DataDocumento on Cassa, so null passes
        /// validation.
        /// </summary>
        public DateTime? DataDocumento
        {
            get { return datadocumento; }
            set
            {
                datadocumento = value;
                OnPropertyChanged("DataDocumento");
            }
        }

        /// <summary>
        /// The three codes below are optional: the indexer checks none of them, so null or empty
        /// values pass.
        /// </summary>
        [LunghezzaMax(100)]
        public string CodiceCommessaConvenzione
        {
            get { return codicecommessaconvenzione; }
            set
            {
                codicecommessaconvenzione = value;
                OnPropertyChanged("CodiceCommessaConvenzione");
            }
        }

        [LunghezzaMax(15)]
        public string CodiceCUP
        {
            get { return codicecup; }
            set
            {
                codicecup = value;
                OnPropertyChanged("CodiceCUP");
            }
        }

        [LunghezzaMax(15)]
        public string CodiceCIG
        {
            get { return codicecig; }
            set
            {
                codicecig = value;
                OnPropertyChanged("CodiceCIG");
            }
        }

        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// IdDatiFE, Sezione and NumeroDocumento are required; an id of zero means the row is not
        /// yet tied to bridator e-invoice data record.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msgErrore = "Campo obbligatorio";
                string msg = null;

                // Zero is the int default, so a row created but not yet given its parent id fails
                // this rule and sets IsValid false for whichever column is queried.
                if(IdDatiFE==0)
                {
                    IsValid = false;
                    if (columnName == "IdDatiFE")
                        msg = msgErrore;
                }
                // String.IsNullOrEmpty treats null and "" alike, so both fail.
                if (String.IsNullOrEmpty(Sezione))
                {
                    IsValid = false;
                    if (columnName == "Sezione")
                        msg = msgErrore;
                }
                if (String.IsNullOrEmpty(NumeroDocumento))
                {
                    IsValid = false;
                    if (columnName == "NumeroDocumento")
                        msg = msgErrore;
                }
                return msg;
            }
        }
    }

    /// <summary>
    /// Wraps a single string with change notification. It has no indexer and no validation, and
    /// nothing in these classes links it to Datife.Allegati.
    /// </summary>
    public class Datifeallegati : ZENRELORModel
    {
        string allegato;

        public string Allegato
        {
            get { return allegato; }
            set
            {
                allegato = value;
                OnPropertyChanged("Allegato");
            }
        }
    }

    /// <summary>
    /// One line of a receipt; IdCassa links it to bridator parent Cassa.
    /// </summary>
    public class Cassadettaglio : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Each field below is written only through its property setter. Only IdCassa is checked by
        /// the indexer; every other field may stay at its default.
        /// </summary>
        int id;
        int idcassa;
        string tipo;
        string descrizione;
        int? idservizi;
        int? idreparto;
        int? idcassaacconti;
        /// <summary>
        /// Quantita, ValoreUnitario and Valore are stored separately; Valore is not computed from
        /// the other two, so changing one leaves the others unchanged.
        /// </summary>
        decimal? quantita;
        decimal? valoreunitario;
        decimal? valore;
        string codiceiva;
        short? numeroospiti;
        short? ordine;
        int? idcassadifferita;
        decimal? importoomaggio;
        DateTime? dataerogazione;

        /// <summary>
        /// These four fields hold display and link objects next to the ids. Setting Servizio or
        /// Reparto does not update IdServizi or IdReparto, and the reverse is also true.
        /// </summary>
        string camera;
        string tiposervizio;
        Servizi servizio;
        Reparti reparto;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdCassa
        {
            get { return idcassa; }
            set
            {
                idcassa = value;
                OnPropertyChanged("IdCassa");
            }
        }

        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public int? IdServizi
        {
            get { return idservizi; }
            set
            {
                idservizi = value;
                OnPropertyChanged("IdServizi");
            }
        }

        public int? IdReparto
        {
            get { return idreparto; }
            set
            {
                idreparto = value;
                OnPropertyChanged("IdReparto");
            }
        }

        /// <summary>
        /// A nullable link with no validation rule; null means the line has no linked record.
        /// </summary>
        public int? IdCassaAcconti
        {
            get { return idcassaacconti; }
            set
            {
                idcassaacconti = value;
                OnPropertyChanged("IdCassaAcconti");
            }
        }
        [CifreIntere(4), CifreDecimali(2)]
        public decimal? Quantita
        {
            get { return quantita; }
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
            }
        }

        [CifreIntere(6), CifreDecimali(2)]
        public decimal? ValoreUnitario
        {
            get { return valoreunitario; }
            set
            {
                valoreunitario = value;
                OnPropertyChanged("ValoreUnitario");
            }
        }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? Valore
        {
            get { return valore; }
            set
            {
                valore = value;
                OnPropertyChanged("Valore");
            }
        }

        [LunghezzaMax(10)]
        public string CodiceIva
        {
            get { return codiceiva; }
            set
            {
                codiceiva = value;
                OnPropertyChanged("CodiceIva");
            }
        }

        public short? NumeroOspiti
        {
            get { return numeroospiti; }
            set
            {
                numeroospiti = value;
                OnPropertyChanged("NumeroOspiti");
            }
        }

        /// <summary>
        /// A nullable sort value with no rule. Nothing here assigns or renumbers it when lines are
        /// added to ListaDettaglio.
        /// </summary>
        public short? Ordine
        {
            get { return ordine; }
            set
            {
                ordine = value;
                OnPropertyChanged("Ordine");
            }
        }

        /// <summary>
        /// Nullable and not validated; null means no link.
        /// </summary>
        public int? IdCassaDifferita
        {
            get { return idcassadifferita; }
            set
            {
                idcassadifferita = value;
                OnPropertyChanged("IdCassaDifferita");
            }
        }

        public decimal? ImportoOmaggio
        {
            get { return importoomaggio; }
            set
            {
                importoomaggio = value;
                OnPropertyChanged("ImportoOmaggio");
            }
        }

        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// The only rule is a non-zero IdCassa. For example, a new line with IdCassa 0 queried for
        /// "Descrizione" returns null but sets IsValid false, so the line stays invalid until the
        /// caller copies the parent's id into it.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msgErrore = "Campo obbligatorio";
                string msg = null;

                if (IdCassa == 0)
                {
                    IsValid = false;
                    if (columnName == "IdCassa")
                        msg = msgErrore;
                }
                return msg;
            }
        }

        public DateTime? DataErogazione
        {
            get { return dataerogazione; }
            set
            {
                dataerogazione = value;
                OnPropertyChanged("DataErogazione");
            }
        }

        public string Camera
        {
            get { return camera; }
            set
            {
                camera = value;
                OnPropertyChanged("Camera");
            }
        }

        public string TipoServizio
        {
            get { return tiposervizio; }
            set
            {
                tiposervizio = value;
                OnPropertyChanged("TipoServizio");
            }
        }

        /// <summary>
        /// A navigation object kept apart from IdServizi; assigning it does not change the id.
        /// </summary>
        public Servizi Servizio
        {
            get { return servizio; }
            set
            {
                servizio = value;
                OnPropertyChanged("Servizio");
            }
        }

        /// <summary>
        /// A navigation object kept apart from IdReparto; assigning one does not change the other.
        /// </summary>
        public Reparti Reparto
        {
            get { return reparto; }
            set
            {
                reparto = value;
                OnPropertyChanged("Reparto");
            }
        }

        /// <summary>
        /// Stored apart from Descrizione and not kept in step with it; unlike Descrizione it
        /// carries no LunghezzaMax attribute.
        /// </summary>
        string descrizionevisuale;
        public string DescrizioneVisuale
        {
            get { return descrizionevisuale; }
            set
            {
                descrizionevisuale = value;
                OnPropertyChanged("DescrizioneVisuale");
            }
        }

    }

    /// <summary>
    /// One payment line of a receipt: a link to the header, a payment type id, a non-nullable
    /// amount, and a colour for displaying that amount.
    /// </summary>
    public class Cassaincassi : ZENRELORModel, IDataErrorInfo
    {
        int id;
        int idcassa;
        int idtipoincasso;
        /// <summary>
        /// Not nullable, so an unset amount is 0, which the indexer reports as missing. Negative
        /// amounts pass validation.
        /// </summary>
        decimal valore;
        Brush coloreimporto;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdCassa
        {
            get { return idcassa; }
            set
            {
                idcassa = value;
                OnPropertyChanged("IdCassa");
            }
        }

        public int IdTipoIncasso
        {
            get { return idtipoincasso; }
            set
            {
                idtipoincasso = value;
                OnPropertyChanged("IdTipoIncasso");
            }
        }

        [CifreIntere(6), CifreDecimali(2)]
        public decimal Valore
        {
            get { return valore; }
            set
            {
                valore = value;
                OnPropertyChanged("Valore");
                // ColoreImporto has no stored backing in bridator getter, so a binding only refreshes
                // the colour when this notification is raised together with Valore's; dropping it
                // leaves a stale red or black amount on screen.
                OnPropertyChanged("ColoreImporto");
            }
        }

        /// <summary>
        /// The getter derives the colour from Valore alone: -5.00 gives red, while 0 and 12.50 give
        /// black. The value stored by the setter is not what the getter returns.
        /// </summary>
        public Brush ColoreImporto
        {
            get { if (Valore < 0) return Brushes.Red; else return Brushes.Black; }
            set
            {
                coloreimporto = value;
                OnPropertyChanged("ColoreImporto");
            }
        }

        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// A payment line needs bridator parent receipt, a payment type and a non-zero amount; all three
        /// failures are counted in IsValid whichever column is asked for.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset first, so after any column is queried, IsValid describes all three rules
                // together and not just the queried column.
                IsValid = true;
                string msgErrore = "Campo obbligatorio";
                string msg = null;

                if (IdCassa == 0)
                {
                    IsValid = false;
                    if (columnName == "IdCassa")
                        msg = msgErrore;
                }
                if (IdTipoIncasso == 0)
                {
                    IsValid = false;
                    if (columnName == "IdTipoIncasso")
                        msg = msgErrore;
                }
                // An exact zero is the only failing amount; 0.01 and -0.01 both pass.
                if (Valore == 0)
                {
                    IsValid = false;
                    if (columnName == "Valore")
                        msg = msgErrore;
                }
                return msg;
            }
        }

        /// <summary>
        /// A navigation object kept apart from IdTipoIncasso; setting one does not update the
        /// other, and the indexer checks only the id.
        /// </summary>
        Tipiincassi tipoincasso;
        public Tipiincassi TipoIncasso
        {
            get { return tipoincasso; }
            set
            {
                tipoincasso = value;
                OnPropertyChanged("TipoIncasso");
            }
        }
    }
}
