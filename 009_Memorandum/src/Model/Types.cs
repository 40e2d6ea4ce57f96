/*
 * Holds bindable models for memos or appointments with their recipient and read lists, expense
 * lines tied to a memo, outgoing mail account settings, a selectable registry entry and an
 * appointment event payload. Each notifying setter stores the value and then calls
 * OnPropertyChanged with the property's name. It does not compare against the old value, so
 * repeating an assignment still notifies. Each IDataErrorInfo indexer resets IsValid, rechecks
 * every required field of the object, and returns "Campo obbligatorio" only for the column asked
 * about, so IsValid reflects the whole object as of the last lookup. The length and digit
 * attributes are only declared here; no code in these classes applies them.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows.Controls;
using GestioneAnagrafica.Model;
using System.Windows;
using Libreria;

namespace Memorandum.Model
{
    /// <summary>
    /// A memo or appointment with bridator recipients and read receipts. Required fields are Tipo,
    /// TipoDestinatari, Oggetto and DataOraRegistrazione, and Data must not be DateTime.MinValue.
    /// </summary>
    public class Memorandum : ZENRELORModel, IDataErrorInfo
    {
        #region DICHIARAZIONI
        /// <summary>
        /// Each field backs the property of the same name. Writing a field directly instead of its
        /// property skips OnPropertyChanged, so bound views would not refresh.
        /// </summary>
        private int id;
        private int? idtecnico;
        private string tipo;
        private string tipodestinatari;
        private string oggetto;
        private string corpo;
        private string allegati;
        /// <summary>
        /// This field is not nullable, so until it is assigned it holds DateTime.MinValue, which
        /// the indexer treats as a missing registration time.
        /// </summary>
        private DateTime dataoraregistrazione;
        private bool? swconfermaunica;
        private string luogo;
        /// <summary>
        /// Unlike dataoraregistrazione this field is nullable, so its default is null rather than
        /// DateTime.MinValue. That difference decides how the indexer's Data check behaves.
        /// </summary>
        private DateTime? data;
        private TimeSpan? ora;
        private DateTime? datafine;
        private TimeSpan? orafine;
        private bool? swinteragiornata;
        private string tiporicorrenza;
        private bool? swlunedi;
        private bool? swmartedi;
        private bool? swmercoledi;
        private bool? swgiovedi;
        private bool? swvenerdi;
        private bool? swsabato;
        private bool? swdomenica;
        private bool? swtutti;
        private bool? swescludifestivi;
        private int? idanagrafica;
        private string provenienza;
        private int? idprovenienza;
        private string mittente;
        /// <summary>
        /// Both lists are created in the constructor, so a new Memorandum starts with empty
        /// collections rather than null ones.
        /// </summary>
        private ObservableCollection<Memorandumdestinatari> listadestinatari;
        private ObservableCollection<Memorandumletture> listaletture;
        /// <summary>
        /// A plain bool, so it is false until set, while the other sw flags here are bool? and can
        /// also be null.
        /// </summary>
        private bool swletto;
        private string descrizioneOra;
        private string descrizioneOraFine;
        private DateTime? giorno;
        private string descrizionetipo;
        private string direzione;
        private string destinatariomail;
        #endregion

        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int? IdTecnico
        {
            get
            {
                return idtecnico;
            }
            set
            {
                idtecnico = value;
                OnPropertyChanged("IdTecnico");
            }
        }
        /// <summary>
        /// One-character code. Bridator values are not interpreted in this class.
        /// </summary>
        [LunghezzaMax(1)]
        public string Tipo
        {
            // A null or empty value makes the indexer mark the object invalid. The setter itself
            // accepts any string, including one longer than the attribute's limit.
            get
            {
                return tipo;
            }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }
        /// <summary>
        /// Carries the same one-character attribute and the same required check as Tipo.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoDestinatari
        {
            get
            {
                return tipodestinatari;
            }
            set
            {
                tipodestinatari = value;
                OnPropertyChanged("TipoDestinatari");
            }
        }
        /// <summary>
        /// Required, and an empty string counts as missing just like null, because the check uses
        /// string.IsNullOrEmpty.
        /// </summary>
        [LunghezzaMax(255)]
        public string Oggetto
        {
            get
            {
                return oggetto;
            }
            set
            {
                oggetto = value;
                OnPropertyChanged("Oggetto");
            }
        }
        /// <summary>
        /// Optional: the indexer has no check for it, so null or empty is valid.
        /// </summary>
        [LunghezzaMax(999)]
        public string Corpo
        {
            get
            {
                return corpo;
            }
            set
            {
                corpo = value;
                OnPropertyChanged("Corpo");
            }
        }
        [LunghezzaMax(999)]
        public string Allegati
        {
            get
            {
                return allegati;
            }
            set
            {
                allegati = value;
                OnPropertyChanged("Allegati");
            }
        }
        /// <summary>
        /// Required. The check only compares against DateTime.MinValue, so any other timestamp
        /// passes, including one in the future.
        /// </summary>
        public DateTime DataOraRegistrazione
        {
            get
            {
                return dataoraregistrazione;
            }
            set
            {
                dataoraregistrazione = value;
                OnPropertyChanged("DataOraRegistrazione");
            }
        }
        /// <summary>
        /// A nullable flag, so it has three states (null, false, true), and no code here treats
        /// null as false.
        /// </summary>
        public bool? swConfermaUnica
        {
            get
            {
                return swconfermaunica;
            }
            set
            {
                swconfermaunica = value;
                OnPropertyChanged("swConfermaUnica");
            }
        }
        /// <summary>
        /// Carries a two-character LunghezzaMax attribute but is not required by the indexer.
        /// </summary>
        [LunghezzaMax(2)]
        public string Luogo
        {
            get
            {
                return luogo;
            }
            set
            {
                luogo = value;
                OnPropertyChanged("Luogo");
            }
        }
        /// <summary>
        /// Data and Ora are stored separately. Nothing in this class combines them or checks that
        /// DataFine and OraFine come after them.
        /// </summary>
        public DateTime? Data
        {
            get
            {
                return data;
            }
            set
            {
                data = value;
                OnPropertyChanged("Data");
            }
        }
        public TimeSpan? Ora
        {
            get
            {
                return ora;
            }
            set
            {
                ora = value;
                OnPropertyChanged("Ora");
            }
        }
        /// <summary>
        /// There is no ordering rule: the indexer accepts a DataFine earlier than Data.
        /// </summary>
        public DateTime? DataFine
        {
            get
            {
                return datafine;
            }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }
        public TimeSpan? OraFine
        {
            get
            {
                return orafine;
            }
            set
            {
                orafine = value;
                OnPropertyChanged("OraFine");
            }
        }
        /// <summary>
        /// Stored independently of Ora and OraFine, so setting it does not clear the times.
        /// </summary>
        public bool? swInteraGiornata
        {
            get
            {
                return swinteragiornata;
            }
            set
            {
                swinteragiornata = value;
                OnPropertyChanged("swInteraGiornata");
            }
        }
        /// <summary>
        /// Optional one-character code with no indexer check.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoRicorrenza
        {
            get
            {
                return tiporicorrenza;
            }
            set
            {
                tiporicorrenza = value;
                OnPropertyChanged("TipoRicorrenza");
            }
        }
        /// <summary>
        /// The seven weekday flags, swTutti and swEscludiFestivi are independent nullable values.
        /// Nothing here keeps swTutti consistent with the individual days.
        /// </summary>
        public bool? swLunedi
        {
            get
            {
                return swlunedi;
            }
            set
            {
                swlunedi = value;
                OnPropertyChanged("swLunedi");
            }
        }
        public bool? swMartedi
        {
            get
            {
                return swmartedi;
            }
            set
            {
                swmartedi = value;
                OnPropertyChanged("swMartedi");
            }
        }
        public bool? swMercoledi
        {
            get
            {
                return swmercoledi;
            }
            set
            {
                swmercoledi = value;
                OnPropertyChanged("swMercoledi");
            }
        }
        public bool? swGiovedi
        {
            get
            {
                return swgiovedi;
            }
            set
            {
                swgiovedi = value;
                OnPropertyChanged("swGiovedi");
            }
        }
        public bool? swVenerdi
        {
            get
            {
                return swvenerdi;
            }
            set
            {
                swvenerdi = value;
                OnPropertyChanged("swVenerdi");
            }
        }
        public bool? swSabato
        {
            get
            {
                return swsabato;
            }
            set
            {
                swsabato = value;
                OnPropertyChanged("swSabato");
            }
        }
        public bool? swDomenica
        {
            get
            {
                return swdomenica;
            }
            set
            {
                swdomenica = value;
                OnPropertyChanged("swDomenica");
            }
        }
        public bool? swTutti
        {
            get
            {
                return swtutti;
            }
            set
            {
                swtutti = value;
                OnPropertyChanged("swTutti");
            }
        }
        public bool? swEscludiFestivi
        {
            get
            {
                return swescludifestivi;
            }
            set
            {
                swescludifestivi = value;
                OnPropertyChanged("swEscludiFestivi");
            }
        }
        /// <summary>
        /// A nullable id with no indexer check, so null is accepted.
        /// </summary>
        public int? IdAnagrafica
        {
            get
            {
                return idanagrafica;
            }
            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }
        /// <summary>
        /// Set separately from IdProvenienza, and nothing ties the pair together: either one can be
        /// filled while the other is empty.
        /// </summary>
        public string Provenienza
        {
            get
            {
                return provenienza;
            }
            set
            {
                provenienza = value;
                OnPropertyChanged("Provenienza");
            }
        }
        public int? IdProvenienza
        {
            get
            {
                return idprovenienza;
            }
            set
            {
                idprovenienza = value;
                OnPropertyChanged("IdProvenienza");
            }
        }


        #region INTERFACCIA

        /// <summary>
        /// Always returns null, so only the per-column messages from the indexer are reported and
        /// never an object-level message.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Bindings call this once per validated column. Every call re-runs all five checks, so
        /// IsValid ends up false if any required value is missing, even when the column asked about
        /// is fine. Example: Tipo "A", TipoDestinatari null, Oggetto "x", a registration time set
        /// and Data null. Then this["Tipo"] returns null but leaves IsValid false because of
        /// TipoDestinatari.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset first so that a value fixed since the previous lookup can make the object
                // valid again.
                IsValid = true;
                string msgErrore = "Campo obbligatorio";
                // Null tells the binding that the requested column has no error.
                string risultato = null;

                if (string.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo") { risultato = msgErrore; }
                }

                if (string.IsNullOrEmpty(TipoDestinatari))
                {
                    IsValid = false;
                    if (columnName == "TipoDestinatari") { risultato = msgErrore; }
                }

                if (string.IsNullOrEmpty(Oggetto))
                {
                    IsValid = false;
                    if (columnName == "Oggetto") { risultato = msgErrore; }
                }

                if (DataOraRegistrazione == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataOraRegistrazione") { risultato = msgErrore; }
                }

                // Data is DateTime?, so this lifted comparison is false when Data is null. A
                // missing date therefore passes, and only an explicit DateTime.MinValue fails.
                if (Data==DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "Data") { risultato = msgErrore; }
                }

                // Each check tests a different column name, so at most one of them sets risultato
                // and at most one message is returned.
                return risultato;
            }
        } 
        #endregion

        /// <summary>
        /// A free string with no required check.
        /// </summary>
        public string Mittente
        {
            get
            {
                return mittente;
            }
            set
            {
                mittente = value;
                OnPropertyChanged("Mittente");
            }
        }

        /// <summary>
        /// The setter replaces the whole collection and notifies. Adds and removes inside the
        /// collection are reported by ObservableCollection itself, not by this property. Null is
        /// accepted here even though the constructor starts with an empty list.
        /// </summary>
        public ObservableCollection<Memorandumdestinatari> ListaDestinatari
        {
            get
            {
                return listadestinatari;
            }
            set
            {
                listadestinatari = value;
                OnPropertyChanged("ListaDestinatari");
            }
        }

        /// <summary>
        /// Same rules as ListaDestinatari: replacing the list raises a change notification, while
        /// editing it does not go through this setter.
        /// </summary>
        public ObservableCollection<Memorandumletture> ListaLetture
        {
            get
            {
                return listaletture;
            }
            set
            {
                listaletture = value;
                OnPropertyChanged("ListaLetture");
            }
        }

        /// <summary>
        /// Stored on its own; nothing in this class derives it from ListaLetture.
        /// </summary>
        public bool swLetto
        {
            get
            {
                return swletto;
            }
            set
            {
                swletto = value;
                OnPropertyChanged("swLetto");
            }
        }

        /// <summary>
        /// Kept apart from Data, and neither value is set from the other here.
        /// </summary>
        public DateTime? Giorno
        {
            get
            {
                return giorno;
            }
            set
            {
                giorno = value;
                OnPropertyChanged("Giorno");
            }
        }

        

        public string DescrizioneTipo
        {
            get
            {
                return descrizionetipo;
            }
            set
            {
                descrizionetipo = value;
                OnPropertyChanged("DescrizioneTipo");
            }
        }

        /// <summary>
        /// Stored text, not computed from Ora. Whoever sets Ora must also set this if the two are
        /// to agree, and the same holds for DescrizioneOraFine and OraFine.
        /// </summary>
        public string DescrizioneOra
        {
            get
            {
                return descrizioneOra;
            }
            set
            {
                descrizioneOra = value;
                OnPropertyChanged("DescrizioneOra");
            }
        }

        public string DescrizioneOraFine
        {
            get
            {
                return descrizioneOraFine;
            }
            set
            {
                descrizioneOraFine = value;
                OnPropertyChanged("DescrizioneOraFine");
            }
        }

        /// <summary>
        /// Direzione and DestinatarioMail are optional strings with no length attribute and no
        /// indexer check.
        /// </summary>
        public string Direzione
        {
            get
            {
                return direzione;
            }
            set
            {
                direzione = value;
                OnPropertyChanged("Direzione");
            }
        }

        public string DestinatarioMail
        {
            get
            {
                return destinatariomail;
            }
            set
            {
                destinatariomail = value;
                OnPropertyChanged("DestinatarioMail");
            }
        }

        /// <summary>
        /// Assigns through the property setters, so OnPropertyChanged fires for both lists during
        /// construction. Callers can add recipients and reads right away without a null check.
        /// </summary>
        public Memorandum()
        {
            ListaDestinatari = new ObservableCollection<Memorandumdestinatari>();
            ListaLetture = new ObservableCollection<Memorandumletture>();
        }
    }

    /// <summary>
    /// A recipient entry with a nullable IdDestinatario and an IndirizzoEmail that carries a
    /// LunghezzaMax(100) attribute.
    /// </summary>
    public class Memorandumdestinatari : ZENRELORModel, IDataErrorInfo
    {
        #region DICHIARAZIONI
        private int id;
        private int? iddestinatario;
        private string indirizzoemail;

        #endregion

        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int? IdDestinatario
        {
            get
            {
                return iddestinatario;
            }
            set
            {
                iddestinatario = value;
                OnPropertyChanged("IdDestinatario");
            }
        }
        [LunghezzaMax(100)]
        public string IndirizzoEmail
        {
            get
            {
                return indirizzoemail;
            }
            set
            {
                indirizzoemail = value;
                OnPropertyChanged("IndirizzoEmail");
            }
        }


        #region INTERFACCIA

        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// There are no checks: every lookup sets IsValid to true and returns null, so any
        /// recipient counts as valid, even one with both IdDestinatario and IndirizzoEmail empty.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msgErrore = "Campo obbligatorio";
                string risultato = null;

                return risultato;
            }
        }

        #endregion
    }

    /// <summary>
    /// A read record linking IdMemorandum and IdTecnico with a read timestamp. Both ids are plain
    /// ints, so zero is their unset default.
    /// </summary>
    public class Memorandumletture : ZENRELORModel, IDataErrorInfo
    {
        #region DICHIARAZIONI
        private int id;
        private int idmemorandum;
        private int idtecnico;
        private DateTime dataoralettura;
        private DateTime? data;

        #endregion

        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int IdMemorandum
        {
            get
            {
                return idmemorandum;
            }
            set
            {
                idmemorandum = value;
                OnPropertyChanged("IdMemorandum");
            }
        }
        public int IdTecnico
        {
            get
            {
                return idtecnico;
            }
            set
            {
                idtecnico = value;
                OnPropertyChanged("IdTecnico");
            }
        }
        public DateTime DataOraLettura
        {
            get
            {
                return dataoralettura;
            }
            set
            {
                dataoralettura = value;
                OnPropertyChanged("DataOraLettura");
            }
        }

        /// <summary>
        /// An auto-property without OnPropertyChanged. A bound view shows only the value present
        /// when it reads it, and later assignments do not refresh it.
        /// </summary>
        public string NomeTecnico { get; set; }

        /// <summary>
        /// A nullable date kept separately from DataOraLettura, with no indexer check.
        /// </summary>
        public DateTime? Data
        {
            get
            {
                return data;
            }
            set
            {
                data = value;
                OnPropertyChanged("Data");
            }
        }


        #region INTERFACCIA

        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Zero in either id and DateTime.MinValue in DataOraLettura are all rejected as unset.
        /// Example: a new object with only IdMemorandum set to 5 is still invalid after any lookup,
        /// because IdTecnico is 0 and DataOraLettura is MinValue.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msgErrore = "Campo obbligatorio";
                string risultato = null;

                if (IdMemorandum == 0)
                {
                    IsValid = false;
                    if (columnName == "IdMemorandum") { risultato = msgErrore; }
                }

                if (IdTecnico == 0)
                {
                    IsValid = false;
                    if (columnName == "IdTecnico") { risultato = msgErrore; }
                }

                if (DataOraLettura == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "DataOraLettura") { risultato = msgErrore; }
                }

                return risultato;
            }
        }

        #endregion
    }

    /// <summary>
    /// An expense line attached to a memo by IdMemorandum. Only IdMemorandum and Data are required;
    /// the text fields and amounts may stay empty.
    /// </summary>
    public class Memorandumnotaspese : ZENRELORModel, IDataErrorInfo
    {
        #region DICHIARAZIONI

        private int id;
        private int idmemorandum;
        /// <summary>
        /// Not nullable, so a new object holds DateTime.MinValue, which the indexer rejects until a
        /// real date is assigned.
        /// </summary>
        private DateTime data;
        private string tratta;
        private string descrizione;
        private short? kmmezzoproprio;
        private decimal? pedaggi;
        private decimal? vitto;
        private decimal? varie;
        private int idtecnico;

        #endregion

        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int IdMemorandum
        {
            get
            {
                return idmemorandum;
            }
            set
            {
                idmemorandum = value;
                OnPropertyChanged("IdMemorandum");
            }
        }
        public DateTime Data
        {
            get
            {
                return data;
            }
            set
            {
                data = value;
                OnPropertyChanged("Data");
            }
        }
        [LunghezzaMax(50)]
        public string Tratta
        {
            get
            {
                return tratta;
            }
            set
            {
                tratta = value;
                OnPropertyChanged("Tratta");
            }
        }
        [LunghezzaMax(999)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        /// <summary>
        /// A short?, so it holds values up to 32767, while null means no distance was entered.
        /// </summary>
        public short? KmMezzoProprio
        {
            get
            {
                return kmmezzoproprio;
            }
            set
            {
                kmmezzoproprio = value;
                OnPropertyChanged("KmMezzoProprio");
            }
        }
        /// <summary>
        /// The amounts are decimal?, so null (not entered) stays distinct from 0. The
        /// CifreIntere(3) and CifreDecimali(2) attributes are declared limits that the setter does
        /// not apply.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? Pedaggi
        {
            get
            {
                return pedaggi;
            }
            set
            {
                pedaggi = value;
                OnPropertyChanged("Pedaggi");
            }
        }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? Vitto
        {
            get
            {
                return vitto;
            }
            set
            {
                vitto = value;
                OnPropertyChanged("Vitto");
            }
        }
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? Varie
        {
            get
            {
                return varie;
            }
            set
            {
                varie = value;
                OnPropertyChanged("Varie");
            }
        }
        /// <summary>
        /// Not checked by the indexer, so 0 passes here even though 0 in IdMemorandum does not.
        /// </summary>
        public int IdTecnico
        {
            get
            {
                return idtecnico;
            }
            set
            {
                idtecnico = value;
                OnPropertyChanged("IdTecnico");
            }
        }


        #region INTERFACCIA

        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Only IdMemorandum and Data are tested; Tratta, Descrizione, KmMezzoProprio and the
        /// amounts may all be null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msgErrore = "Campo obbligatorio";
                string risultato = null;

                if (IdMemorandum == 0)
                {
                    IsValid = false;
                    if (columnName == "IdMemorandum") { risultato = msgErrore; }
                }

                if (Data == DateTime.MinValue)
                {
                    IsValid = false;
                    if (columnName == "Data") { risultato = msgErrore; }
                }

                return risultato;
            }
        }
        #endregion
    }

    /// <summary>
    /// Outgoing mail account settings. The indexer requires six fields, while Predefinito, Firma
    /// and the sw flags are optional.
    /// </summary>
    public class Account : ZENRELORModel, IDataErrorInfo
    {
        #region DICHIARAZIONI
        private int id;
        private string indirizzoemail;
        private string serversmtp;
        /// <summary>
        /// A short, so it holds values up to 32767. Its default of 0 is what the indexer treats as
        /// a missing port.
        /// </summary>
        private short portasmtp;
        private string username;
        private string password;
        private string descrizione;
        private bool? predefinito;
        private string firma;
        private bool? swconfermaricezione;
        private bool? swccstesso;
        private bool? swssl;
        private bool? swtsl;
        #endregion

        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        [LunghezzaMax(255)]
        public string IndirizzoEmail
        {
            get
            {
                return indirizzoemail;
            }
            set
            {
                indirizzoemail = value;
                OnPropertyChanged("IndirizzoEmail");
            }
        }
        [LunghezzaMax(50)]
        public string ServerSMTP
        {
            get
            {
                return serversmtp;
            }
            set
            {
                serversmtp = value;
                OnPropertyChanged("ServerSMTP");
            }
        }
        public short PortaSMTP
        {
            get
            {
                return portasmtp;
            }
            set
            {
                portasmtp = value;
                OnPropertyChanged("PortaSMTP");
            }
        }
        [LunghezzaMax(50)]
        public string Username
        {
            get
            {
                return username;
            }
            set
            {
                username = value;
                OnPropertyChanged("Username");
            }
        }
        [LunghezzaMax(50)]
        public string Password
        {
            get
            {
                return password;
            }
            set
            {
                password = value;
                OnPropertyChanged("Password");
            }
        }
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        /// <summary>
        /// A flag on this object only: nothing here limits how many accounts have Predefinito set
        /// to true.
        /// </summary>
        public bool? Predefinito
        {
            get
            {
                return predefinito;
            }
            set
            {
                predefinito = value;
                OnPropertyChanged("Predefinito");
            }
        }
        [LunghezzaMax(500)]
        public string Firma
        {
            get
            {
                return firma;
            }
            set
            {
                firma = value;
                OnPropertyChanged("Firma");
            }
        }
        public bool? swConfermaRicezione
        {
            get
            {
                return swconfermaricezione;
            }
            set
            {
                swconfermaricezione = value;
                OnPropertyChanged("swConfermaRicezione");
            }
        }
        public bool? swCCStesso
        {
            get
            {
                return swccstesso;
            }
            set
            {
                swccstesso = value;
                OnPropertyChanged("swCCStesso");
            }
        }
        /// <summary>
        /// swSSL and swTSL are independent nullable flags, and nothing in this class stops both
        /// from being true or both null.
        /// </summary>
        public bool? swSSL
        {
            get
            {
                return swssl;
            }
            set
            {
                swssl = value;
                OnPropertyChanged("swSSL");
            }
        }
        public bool? swTSL
        {
            get
            {
                return swtsl;
            }
            set
            {
                swtsl = value;
                OnPropertyChanged("swTSL");
            }
        }

        #region INTERFACCIA

        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// All six checks run on every lookup. Example: PortaSMTP is 0 and every string is filled.
        /// Then this["PortaSMTP"] returns "Campo obbligatorio", this["Username"] returns null, and
        /// IsValid is false after either lookup.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msgErrore = "Campo obbligatorio";
                string risultato = null;

                if (string.IsNullOrEmpty(IndirizzoEmail))
                {
                    IsValid = false;
                    if (columnName == "IndirizzoEmail") { risultato = msgErrore; }
                }

                if (string.IsNullOrEmpty(ServerSMTP))
                {
                    IsValid = false;
                    if (columnName == "ServerSMTP") { risultato = msgErrore; }
                }

                if (PortaSMTP==0)
                {
                    IsValid = false;
                    if (columnName == "PortaSMTP") { risultato = msgErrore; }
                }

                if (string.IsNullOrEmpty(Username))
                {
                    IsValid = false;
                    if (columnName == "Username") { risultato = msgErrore; }
                }

                if (string.IsNullOrEmpty(Password))
                {
                    IsValid = false;
                    if (columnName == "Password") { risultato = msgErrore; }
                }

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") { risultato = msgErrore; }
                }
                // Whitespace-only strings are not null or empty, so they pass every string check
                // above.
                return risultato;
            }
        }
        #endregion
    }

    /// <summary>
    /// Extends GestioneAnagrafica.Model.Anagrafica with three notifying fields. Inside
    /// Memorandum.Model the bare name Anagrafica means this subclass, which is why the base is
    /// written with its full namespace.
    /// </summary>
    public class Anagrafica : GestioneAnagrafica.Model.Anagrafica
    {
        private bool selezione;
        private int idtabella;
        private int codicetabella;

        /// <summary>
        /// A plain bool defaulting to false; its setter raises OnPropertyChanged through the base
        /// class like the model setters above.
        /// </summary>
        public bool Selezione
        {
            get
            {
                return selezione;
            }
            set
            {
                selezione = value;
                OnPropertyChanged("Selezione");
            }
        }

        /// <summary>
        /// IdTabella and CodiceTabella are plain ints that default to 0, with no validation in this
        /// class.
        /// </summary>
        public int IdTabella
        {
            get
            {
                return idtabella;
            }
            set
            {
                idtabella = value;
                OnPropertyChanged("IdTabella");
            }
        }

        public int CodiceTabella
        {
            get
            {
                return codicetabella;
            }
            set
            {
                codicetabella = value;
                OnPropertyChanged("CodiceTabella");
            }
        }
    }

    /// <summary>
    /// Passes a day, a time and an Id to event handlers. The properties are non-nullable
    /// auto-properties with no change notification, so an unset Ora is TimeSpan.Zero and an unset
    /// Id is 0.
    /// </summary>
    public class AppuntamentoEventArgs : EventArgs
    {
        public DateTime Giorno { get; set; }
        public TimeSpan Ora { get; set; }
        public int Id { get; set; }
    }
}
