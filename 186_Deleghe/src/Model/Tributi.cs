/*
 * Models one tax line: company, year and month, code, amount, and optional instalment, property
 * and reference fields. Setters store the value and call OnPropertyChanged. Importo also announces
 * Residuo, because Residuo is computed from it. The IDataErrorInfo indexer checks eight required
 * fields on each call; it sets IsValid for the whole record and returns a message only for the
 * requested column. Utilizzi holds the Tributiutilizzo parts already assigned: Utilizzato sums
 * them, Residuo is what remains, and Debito and Credito split Importo by TipoImporto.
 */
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Linq.Expressions;
using System.Windows.Controls;
using Libreria;

namespace Deleghe.Model
{
    public class Tributi : ZENRELORModel, IDataErrorInfo
    {
        int id;
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        short idazienda;
        public short IdAzienda { get { return idazienda; } set { idazienda = value; OnPropertyChanged("IdAzienda"); } }
        int anno;
        /// <summary>
        /// Attributes have no effect unless read through reflection. The setters here do not check
        /// these limits, so an out-of-range value is stored as given.
        /// </summary>
        [CifreIntere(4)]
        public int Anno { get { return anno; } set { anno = value; OnPropertyChanged("Anno"); } }

        int mese;
        [CifreIntere(2)]
        public int Mese { get { return mese; } set { mese = value; OnPropertyChanged("Mese"); } }
        string tipo;
        [LunghezzaMax(2)]
        public string Tipo { get { return tipo; } set { tipo = value; OnPropertyChanged("Tipo"); } }
        string codice;
        [LunghezzaMax(4)]
        public string Codice { get { return codice; } set { codice = value; OnPropertyChanged("Codice"); } }
        /// <summary>
        /// Nullable, so an unset Ente is distinct from 0. The indexer does not require it.
        /// </summary>
        int? ente;
        [CifreIntere(1)]
        public int? Ente { get { return ente; } set { ente = value; OnPropertyChanged("Ente"); } }
        string sederegione;
        [LunghezzaMax(5)]
        public string SedeRegione { get { return sederegione; } set { sederegione = value; OnPropertyChanged("SedeRegione"); } }
        string matricola;
        [LunghezzaMax(17)]
        public string Matricola { get { return matricola; } set { matricola = value; OnPropertyChanged("Matricola"); } }
        string periododa;
        [LunghezzaMax(8)]
        public string PeriodoDa { get { return periododa; } set { periododa = value; OnPropertyChanged("PeriodoDa"); } }
        string periodoa;
        [LunghezzaMax(8)]
        public string PeriodoA { get { return periodoa; } set { periodoa = value; OnPropertyChanged("PeriodoA"); } }
        string provenienza;
        [LunghezzaMax(1)]
        public string Provenienza { get { return provenienza; } set { provenienza = value; OnPropertyChanged("Provenienza"); } }
        int? idprovenienza;
        public int? IdProvenienza { get { return idprovenienza; } set { idprovenienza = value; OnPropertyChanged("IdProvenienza"); } }
        int? numerorata;
        public int? NumeroRata { get { return numerorata; } set { numerorata = value; OnPropertyChanged("NumeroRata"); } }
        int? numerorate;
        public int? NumeroRate { get { return numerorate; } set { numerorate = value; OnPropertyChanged("NumeroRate"); } }
        decimal importo;
        /// <summary>
        /// An Importo of 0 fails the required check in the indexer, so a line must carry a non-zero
        /// amount. Negative amounts are not rejected here.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal Importo { get { return importo; } set { importo = value; OnPropertyChanged("Importo"); OnPropertyChanged("Residuo"); } }
        string tipoimporto;
        [LunghezzaMax(2)]
        public string TipoImporto { get { return tipoimporto; } set { tipoimporto = value; OnPropertyChanged("TipoImporto"); } }
        int? numerodelega;
        public int? NumeroDelega { get { return numerodelega; } set { numerodelega = value; OnPropertyChanged("NumeroDelega"); } }
        int? numeroimmobili;
        public int? NumeroImmobili { get { return numeroimmobili; } set { numeroimmobili = value; OnPropertyChanged("NumeroImmobili"); } }
        bool? swravvedimento;
        public bool? swRavvedimento { get { return swravvedimento; } set { swravvedimento = value; OnPropertyChanged("swRavvedimento"); } }
        bool? swimmobilivariati;
        public bool? swImmobiliVariati { get { return swimmobilivariati; } set { swimmobilivariati = value; OnPropertyChanged("swImmobiliVariati"); } }
        bool? swacconto;
        public bool? swAcconto { get { return swacconto; } set { swacconto = value; OnPropertyChanged("swAcconto"); } }
        bool? swsaldo;
        public bool? swSaldo { get { return swsaldo; } set { swsaldo = value; OnPropertyChanged("swSaldo"); } }
        decimal? detrazioneabitazione;
        public decimal? DetrazioneAbitazione { get { return detrazioneabitazione; } set { detrazioneabitazione = value; OnPropertyChanged("DetrazioneAbitazione"); } }
        string codicefiscalecommittente;
        public string CodiceFiscaleCommittente { get { return codicefiscalecommittente; } set { codicefiscalecommittente = value; OnPropertyChanged("CodiceFiscaleCommittente"); } }
        string codiceufficio;
        [LunghezzaMax(3)]
        public string CodiceUfficio { get { return codiceufficio; } set { codiceufficio = value; OnPropertyChanged("CodiceUfficio"); } }
        string codiceatto;
        [LunghezzaMax(11)]
        public string CodiceAtto { get { return codiceatto; } set { codiceatto = value; OnPropertyChanged("CodiceAtto"); } }
        /// <summary>
        /// Always null, so errors are reported only per column through the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Called with a property name, for example by data binding that validates on data errors.
        /// Each call re-runs all checks, whatever column is asked.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset first so IsValid reflects only the current values; any missing field below
                // sets it false. For example, asking for "Tipo" while Anno is 0 returns null but
                // still leaves IsValid false.
                IsValid = true;
                string Message = "Campo obbligatorio";
                string str;
                str = null;
                // For numeric fields, zero counts as missing. No range is checked, so Mese 13 or
                // Anno 5 pass.
                if (IdAzienda == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAzienda") str = Message;
                }
                if (Anno == 0)
                {
                    IsValid = false;
                    if (columnName == "Anno") str = Message;
                }

                if (Mese == 0)
                {
                    IsValid = false;
                    if (columnName == "Mese") str = Message;
                }

                // Strings fail only when null or empty; a value made of spaces passes.
                if (string.IsNullOrEmpty(this.Tipo))
                {
                    IsValid = false;
                    if (columnName == "Tipo") str = Message;
                }
                if (string.IsNullOrEmpty(this.Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice") str = Message;
                }
                if (string.IsNullOrEmpty(this.Provenienza))
                {
                    IsValid = false;
                    if (columnName == "Provenienza") str = Message;
                }
                if (Importo == 0)
                {
                    IsValid = false;
                    if (columnName == "Importo") str = Message;
                }

                // Columns not checked here, such as Ente, Matricola or CodiceAtto, always get
                // null.
                if (string.IsNullOrEmpty(this.TipoImporto))
                {
                    IsValid = false;
                    if (columnName == "TipoImporto") str = Message;
                }

                // At most one check matches columnName, so the result is either null or the "Campo
                // obbligatorio" message.
                return str;

            }
        }

        /// <summary>
        /// Starts null; Utilizzato treats null as having no parts.
        /// </summary>
        ObservableCollection<Tributiutilizzo> utilizzi;
        public ObservableCollection<Tributiutilizzo> Utilizzi { get { return utilizzi; } set { utilizzi = value; OnPropertyChanged("Utilizzi"); } }
        decimal utilizzato;
        /// <summary>
        /// Computed on every read: 0 when Utilizzi is null, otherwise the sum of the parts'
        /// Importo. For example, parts of 30 and 45 give 75.
        /// </summary>
        public decimal Utilizzato { get { if (this.Utilizzi == null) return 0; else return this.Utilizzi.Select(s => s.Importo).Sum(); } set { utilizzato = value; } }
        decimal residuo;
        /// <summary>
        /// With Importo 100 and parts of 30 and 45, Residuo is 25; it goes negative if the parts
        /// exceed Importo. Edits inside Utilizzi raise no Residuo notification from this class.
        /// </summary>
        public decimal Residuo { get { return Importo - Utilizzato; } set { residuo = value; } }
        string riferimentotributo;
        public string RiferimentoTributo { get { return riferimentotributo; } set { riferimentotributo = value; OnPropertyChanged("RiferimentoTributo"); } }

        /// <summary>
        /// Uses an exact, case-sensitive match on "D". TipoImporto "D" with Importo 50 gives Debito
        /// 50 and Credito 0. Any other value, including null or "d", gives Debito 0 and Credito 50.
        /// </summary>
        public decimal Debito { get { return TipoImporto == "D" ? Importo : 0; } }
        public decimal Credito { get { return TipoImporto == "D" ? 0 : Importo; } }
        string rateazione;
        public string Rateazione { get { return rateazione; } set { rateazione = value; OnPropertyChanged("Rateazione"); } }



    }
}
