/*
 * Holds one till document with its header fields, child lists and derived totals, and keeps the
 * totals current as amounts change. The setters for Sconto, ScontoCassa, CorrispettivoNonPagato,
 * Servizio and CopertiImporto call CalcolaTotali. CalcolaTotali adds cover and service charges to
 * TotalePortate to get TotaleComplessivo, subtracts discount and deposit to get TotaleDocumento,
 * then subtracts till discount and unpaid amount to get NettoAPagare. ServizioPercentuale,
 * ScontoPercentuale and CopertiNumero first zero their derived amount and recalculate, then set
 * that amount from the percentage or count. The result is written into the single payment left in
 * ListaIncassi.
 */
using Controlli;
using GestioneAnagrafica.Popup;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace GestionePuntiAddebito.Model
{
    /// <summary>
    /// Fields start at their defaults, so every nullable amount is null until assigned, and
    /// CalcolaTotali treats null and zero alike through IsNullOrZero when it decides whether to add
    /// or subtract a term.
    /// </summary>
    public class Cassa : Libreria.ZENRELORModel
    {
        #region Variabili
        private Int32 id;
        private String tipodocumento;
        private DateTime datadocumento;
        private Int32 numerodocumento;
        private Byte sezionale;
        private Byte numerocassa;
        private Int32? idanagraficaintestatario;
        private Int32? idanagraficareferente;
        private Int32? idcliente;
        private Boolean? swdifferito;
        private Decimal? importodifferito;
        private String camera;
        private Int16? numeroospiti;
        private String tipofatturazione;
        private String numerofiscale;
        private String tipocalcolo;
        private String utente;
        private DateTime dataregistrazione;
        private Byte? numerogratuita;
        private Decimal? sconto;
        private Decimal? acconto;
        private Decimal? caparradeposito;
        private Decimal? totaledocumento;
        private Decimal? scontocassa;
        private Decimal? corrispettivononpagato;
        private DateTime? dataarrivo;
        private DateTime? datapartenza;
        private Byte? contoacconto;
        private String note;
        private Decimal? tassasoggiorno;
        private Int32 idstrutturaricettiva;
        private String provenienza;
        private Int32? idprenotazioni;
        private String descrizione;
        private Int32? idcomponentepagante;
        private Decimal? serviziopercentuale;
        private Decimal? servizio;
        private Decimal? scontopercentuale;
        private Int32? copertinumero;
        private Decimal? copertiimporto;
        private String codicelotteria;
        private Int32? idcarta;
        private String notaaggiuntiva;
        private Int32? numeroscontrino;
        private Int32? numerochiusuraregcassa;
        private String matricolaregcassa;
        private ObservableCollection<Addebiti> listaaddebiti;
        private ObservableCollection<Cassadettaglio> listadettaglio;
        private ObservableCollection<Cassaincassi> listacassaincassi;
        private ObservableCollection<Cassaacconti> listacassaacconti;
        private ObservableCollection<Cassaiva> listacassaiva;
        private String addebito;
        private Decimal? totaleportate;
        private Decimal? totalecomplessivo;
        private Decimal? nettoapagare;
        private String descrizionetipodocumento;
        private Decimal? copertiimportounitario;
        private GestioneAnagrafica.Model.Anagrafica intestatario;
        private Clifor clientefornitore;
        private ObservableCollection<Partite> listacassasospesi;

        #endregion Variabili

        #region Property

        public Int32 Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        [Libreria.LunghezzaMax(2)]
        public String TipoDocumento
        {
            get { return tipodocumento; }
            set { tipodocumento = value; OnPropertyChanged("TipoDocumento"); }
        }

        public DateTime DataDocumento
        {
            get { return datadocumento; }
            set { datadocumento = value; OnPropertyChanged("DataDocumento"); }
        }

        public Int32 NumeroDocumento
        {
            get { return numerodocumento; }
            set { numerodocumento = value; OnPropertyChanged("NumeroDocumento"); }
        }

        public Byte Sezionale
        {
            get { return sezionale; }
            set { sezionale = value; OnPropertyChanged("Sezionale"); }
        }

        public Byte NumeroCassa
        {
            get { return numerocassa; }
            set { numerocassa = value; OnPropertyChanged("NumeroCassa"); }
        }

        public Int32? IdAnagraficaIntestatario
        {
            get { return idanagraficaintestatario; }
            set { idanagraficaintestatario = value; OnPropertyChanged("IdAnagraficaIntestatario"); }
        }

        public Int32? IdAnagraficaReferente
        {
            get { return idanagraficareferente; }
            set { idanagraficareferente = value; OnPropertyChanged("IdAnagraficaReferente"); }
        }

        public Int32? IdCliente
        {
            get { return idcliente; }
            set { idcliente = value; OnPropertyChanged("IdCliente"); }
        }

        public Boolean? swDifferito
        {
            get { return swdifferito; }
            set { swdifferito = value; OnPropertyChanged("swDifferito"); }
        }

        [Libreria.CifreIntere(6)]
        [Libreria.CifreDecimali(2)]
        public Decimal? ImportoDifferito
        {
            get { return importodifferito; }
            set { importodifferito = value; OnPropertyChanged("ImportoDifferito"); }
        }

        [Libreria.LunghezzaMax(20)]
        public String Camera
        {
            get { return camera; }
            set { camera = value; OnPropertyChanged("Camera"); }
        }

        public Int16? NumeroOspiti
        {
            get { return numeroospiti; }
            set { numeroospiti = value; OnPropertyChanged("NumeroOspiti"); }
        }

        [Libreria.LunghezzaMax(1)]
        public String TipoFatturazione
        {
            get { return tipofatturazione; }
            set { tipofatturazione = value; OnPropertyChanged("TipoFatturazione"); }
        }

        [Libreria.LunghezzaMax(25)]
        public String NumeroFiscale
        {
            get { return numerofiscale; }
            set { numerofiscale = value; OnPropertyChanged("NumeroFiscale"); }
        }

        [Libreria.LunghezzaMax(1)]
        public String TipoCalcolo
        {
            get { return tipocalcolo; }
            set { tipocalcolo = value; OnPropertyChanged("TipoCalcolo"); }
        }

        [Libreria.LunghezzaMax(20)]
        public String Utente
        {
            get { return utente; }
            set { utente = value; OnPropertyChanged("Utente"); }
        }

        public DateTime DataRegistrazione
        {
            get { return dataregistrazione; }
            set { dataregistrazione = value; OnPropertyChanged("DataRegistrazione"); }
        }

        public Byte? NumeroGratuita
        {
            get { return numerogratuita; }
            set { numerogratuita = value; OnPropertyChanged("NumeroGratuita"); }
        }

        [Libreria.CifreIntere(6)]
        [Libreria.CifreDecimali(2)]
        public Decimal? Sconto
        {
            get { return sconto; }
            set
            {
                sconto = value;
                OnPropertyChanged("Sconto");
                // Every assignment recalculates the totals and the payment value, because
                // CalcolaTotali subtracts Sconto from TotaleComplessivo. That includes each
                // partial assignment ScontoPercentuale makes while it builds up the discount.
                CalcolaTotali();
            }
        }

        /// <summary>
        /// Acconto is subtracted in CalcolaTotali, but unlike Sconto its setter does not
        /// recalculate. A new value reaches TotaleDocumento and NettoAPagare only when another
        /// setter triggers a recalculation.
        /// </summary>
        public Decimal? Acconto
        {
            get { return acconto; }
            set
            {
                acconto = value;
                OnPropertyChanged("Acconto");
            }
        }

        public Decimal? CaparraDeposito
        {
            get { return caparradeposito; }
            set { caparradeposito = value; OnPropertyChanged("CaparraDeposito"); }
        }

        [Libreria.CifreIntere(6)]
        [Libreria.CifreDecimali(2)]
        public Decimal? TotaleDocumento
        {
            get { return totaledocumento; }
            set { totaledocumento = value; OnPropertyChanged("TotaleDocumento"); }
        }

        [Libreria.CifreIntere(6)]
        [Libreria.CifreDecimali(2)]
        public Decimal? ScontoCassa
        {
            get { return scontocassa; }
            set
            {
                scontocassa = value;
                OnPropertyChanged("ScontoCassa");
                // CalcolaTotali subtracts ScontoCassa only after TotaleDocumento is fixed, so
                // TotaleDocumento keeps the amount before this discount and only NettoAPagare
                // drops.
                CalcolaTotali();
            }
        }

        [Libreria.CifreIntere(6)]
        [Libreria.CifreDecimali(2)]
        public Decimal? CorrispettivoNonPagato
        {
            get { return corrispettivononpagato; }
            set
            {
                corrispettivononpagato = value;
                OnPropertyChanged("CorrispettivoNonPagato");
                // This amount is subtracted only from NettoAPagare, after ScontoCassa. For
                // example, TotaleDocumento 50.00 with ScontoCassa 2.00 and 10.00 unpaid gives
                // NettoAPagare 38.00.
                CalcolaTotali();
            }
        }

        public DateTime? DataArrivo
        {
            get { return dataarrivo; }
            set { dataarrivo = value; OnPropertyChanged("DataArrivo"); }
        }

        public DateTime? DataPartenza
        {
            get { return datapartenza; }
            set { datapartenza = value; OnPropertyChanged("DataPartenza"); }
        }

        public Byte? ContoAcconto
        {
            get { return contoacconto; }
            set { contoacconto = value; OnPropertyChanged("ContoAcconto"); }
        }

        [Libreria.LunghezzaMax(70)]
        public String Note
        {
            get { return note; }
            set { note = value; OnPropertyChanged("Note"); }
        }

        [Libreria.CifreIntere(6)]
        [Libreria.CifreDecimali(2)]
        public Decimal? TassaSoggiorno
        {
            get { return tassasoggiorno; }
            set { tassasoggiorno = value; OnPropertyChanged("TassaSoggiorno"); }
        }

        public Int32 IdStrutturaRicettiva
        {
            get { return idstrutturaricettiva; }
            set { idstrutturaricettiva = value; OnPropertyChanged("IdStrutturaRicettiva"); }
        }

        [Libreria.LunghezzaMax(1)]
        public String Provenienza
        {
            get { return provenienza; }
            set { provenienza = value; OnPropertyChanged("Provenienza"); }
        }

        public Int32? IdPrenotazioni
        {
            get { return idprenotazioni; }
            set { idprenotazioni = value; OnPropertyChanged("IdPrenotazioni"); }
        }

        [Libreria.LunghezzaMax(100)]
        public String Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        public Int32? IdComponentePagante
        {
            get { return idcomponentepagante; }
            set { idcomponentepagante = value; OnPropertyChanged("IdComponentePagante"); }
        }

        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public Decimal? ServizioPercentuale
        {
            get { return serviziopercentuale; }
            set
            {
                serviziopercentuale = value;
                OnPropertyChanged("ServizioPercentuale");
                // Zeroing Servizio through its setter removes the old charge from the totals, so a
                // null or zero percentage leaves no service charge at all.
                Servizio = 0;
                CalcolaTotali();
                // The charge is computed on TotalePortate alone, not on covers, and rounded to
                // cents. For example, TotalePortate 85.00 at 10% gives 8.50. The Servizio setter
                // recalculates, and the extra CalcolaTotali after it repeats the same sums.
                if (!serviziopercentuale.IsNullOrZero() &&
                    !totaleportate.IsNullOrZero())
                {
                    Servizio = Math.Round(totaleportate.Value * serviziopercentuale.Value / 100, 2);
                    CalcolaTotali();
                }
            }
        }

        [Libreria.CifreIntere(4)]
        [Libreria.CifreDecimali(2)]
        public Decimal? Servizio
        {
            get { return servizio; }
            set
            {
                servizio = value;
                OnPropertyChanged("Servizio");
                CalcolaTotali();
            }
        }

        [Libreria.CifreIntere(2)]
        [Libreria.CifreDecimali(2)]
        public Decimal? ScontoPercentuale
        {
            get { return scontopercentuale; }
            set
            {
                scontopercentuale = value;
                OnPropertyChanged("ScontoPercentuale");
                // Clears the overall discount and each charge's Sconto and ScontoEvidenziato, so
                // the percentage is applied from zero rather than on top of earlier discounts.
                if (listaaddebiti != null)
                {
                    Sconto = 0;
                    foreach (Addebiti lista in listaaddebiti)
                    {
                        lista.Sconto = 0;
                        lista.ScontoEvidenziato = 0;
                    }
                }
                // TotaleComplessivo never includes discounts, so the test below skips all discount
                // work when nothing has been charged.
                CalcolaTotali();
                if (!scontopercentuale.IsNullOrZero() &&
                    !totalecomplessivo.IsNullOrZero())
                {
                    Decimal? totale;
                    Decimal somma;
                    // The cover discount is rounded per cover and then multiplied by
                    // CopertiNumero. For example, 4 covers at 2.50 with 10% give 0.25 each, so
                    // Sconto is 1.00. This step replaces Sconto instead of adding to it, so it
                    // must run before the service and line discounts.
                    if (!copertiimporto.IsNullOrZero())
                    {
                        somma = Math.Round(this.CopertiImportoUnitario.Value *
                             scontopercentuale.Value / 100, 2);
                        totale = this.CopertiNumero * somma;
                        this.Sconto = totale;
                    }
                    // The service discount is added on top. Servizio 8.50 at 10% adds 0.85, making
                    // Sconto 1.85 in the running example.
                    if (!Servizio.IsNullOrZero())
                    {
                        totale = this.Sconto;
                        somma = Math.Round(Servizio.Value *
                            scontopercentuale.Value / 100, 2);
                        this.Sconto = totale + somma;
                    }
                    // Each charge gets a per-unit discount rounded to cents in its own Sconto, and
                    // the overall Sconto grows by that unit discount times Quantita, rounded
                    // again. For example, Valore 12.00 and Quantita 3 at 10% give 1.20 per unit
                    // and add 3.60, taking the example to 5.45.
                    foreach (var lista in listaaddebiti)
                    {

                        lista.Sconto = Math.Round(
                           lista.Valore * scontopercentuale.Value / 100, 2);
                        this.Sconto += Math.Round(lista.Sconto * lista.Quantita, 2);
                        // When swScontoEvidenziato is false, ScontoEvidenziato keeps the 0 written
                        // by the reset above.
                        if (swScontoEvidenziato)
                            lista.ScontoEvidenziato = lista.Sconto;
                    }

                    CalcolaTotali();
                }
            }
        }

        public Int32? CopertiNumero
        {
            get { return copertinumero; }
            set
            {
                copertinumero = value;
                OnPropertyChanged("CopertiNumero");
                // Clearing CopertiImporto through its setter drops the old cover charge from the
                // totals before the new one is computed, so a null or zero count leaves covers at
                // 0.
                CopertiImporto = 0;
                CalcolaTotali();
                // The amount is the count times CopertiImportoUnitario, rounded to cents; for
                // example, 4 covers at 2.50 give 10.00. The setter of CopertiImportoUnitario does
                // not recompute this, so a new unit price takes effect only when CopertiNumero is
                // set again.
                if (!copertinumero.IsNullOrZero() &&
                    !copertiimportounitario.IsNullOrZero())
                {
                    this.CopertiImporto = Math.Round(this.copertinumero.Value *
                        this.CopertiImportoUnitario.Value, 2);
                    CalcolaTotali();
                }
            }
        }

        [Libreria.CifreIntere(4)]
        [Libreria.CifreDecimali(2)]
        public Decimal? CopertiImporto
        {
            get { return copertiimporto; }
            set
            {
                copertiimporto = value;
                OnPropertyChanged("CopertiImporto");
                CalcolaTotali();
            }
        }

        [Libreria.LunghezzaMax(8)]
        public String CodiceLotteria
        {
            get { return codicelotteria; }
            set { codicelotteria = value; OnPropertyChanged("CodiceLotteria"); }
        }

        /// <summary>
        /// Set while CalcolaTotali rewrites the three totals. A call that arrives in that window
        /// returns at once instead of recursing.
        /// </summary>
        private Boolean swcalcolitotali { get; set; }
        /// <summary>
        /// Example of the chain: TotalePortate 85.00, CopertiImporto 10.00 and Servizio 8.50 give
        /// TotaleComplessivo 103.50. Sconto 5.45 and Acconto 20.00 then leave TotaleDocumento
        /// 78.05, and ScontoCassa 2.00 leaves NettoAPagare 76.05.
        /// </summary>
        private void CalcolaTotali()
        {
            if (swcalcolitotali) return;
            // While swCalcolaTotaliSconto is false, the setters still store their amounts, but the
            // totals and the payment value keep whatever was last assigned.
            if (!swCalcolaTotaliSconto) return;
            swcalcolitotali = true;
            // TotaleComplessivo is rebuilt from TotalePortate on every call, so no term is ever
            // added twice. The setter of TotalePortate does not call this method.
            TotaleComplessivo = TotalePortate;
            if (!CopertiImporto.IsNullOrZero())
                TotaleComplessivo += CopertiImporto.Value;

            if (!Servizio.IsNullOrZero())
                TotaleComplessivo += Servizio;


            TotaleDocumento = TotaleComplessivo;

            if (!Sconto.IsNullOrZero())
                TotaleDocumento -= Sconto;

            if (!Acconto.IsNullOrZero())
                TotaleDocumento -= Acconto;

            NettoAPagare = TotaleDocumento;

            if (!ScontoCassa.IsNullOrZero())
                NettoAPagare -= ScontoCassa;

            if (!CorrispettivoNonPagato.IsNullOrZero())
                NettoAPagare -= CorrispettivoNonPagato;

            // The guard is cleared before the payment list is touched, so the payment update runs
            // outside the guarded section.
            swcalcolitotali = false;

            // With several payments present, items are removed from index 0 until only the one at
            // the last index is left, and the user is told to check the payments. With no
            // payments, none is created.
            if (ListaIncassi.Count() > 0)
            {
                if (ListaIncassi.Count() > 1)
                {
                    while (ListaIncassi.Count() > 1)
                        ListaIncassi.RemoveAt(0);
                    MessageBox.Show("Attenzione verificare gli incassi.",
                            InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
                // The remaining payment's Valore is overwritten with NettoAPagare on every
                // recalculation, so any amount entered in it by hand is replaced.
                Model.Cassaincassi c = ListaIncassi.FirstOrDefault();
                c.Valore = this.NettoAPagare.Value;
            }
        }

        public Int32? IdCarta
        {
            get { return idcarta; }
            set { idcarta = value; OnPropertyChanged("IdCarta"); }
        }

        [Libreria.LunghezzaMax(70)]
        public String NotaAggiuntiva
        {
            get { return notaaggiuntiva; }
            set { notaaggiuntiva = value; OnPropertyChanged("NotaAggiuntiva"); }
        }

        public Int32? NumeroScontrino
        {
            get { return numeroscontrino; }
            set { numeroscontrino = value; OnPropertyChanged("NumeroScontrino"); }
        }

        public Int32? NumeroChiusuraRegCassa
        {
            get { return numerochiusuraregcassa; }
            set { numerochiusuraregcassa = value; OnPropertyChanged("NumeroChiusuraRegCassa"); }
        }

        public String MatricolaRegCassa
        {
            get { return matricolaregcassa; }
            set { matricolaregcassa = value; OnPropertyChanged("MatricolaRegCassa"); }
        }


        public ObservableCollection<Addebiti> ListaAddebiti
        {
            get { return listaaddebiti; }
            set { listaaddebiti = value; OnPropertyChanged("ListaAddebiti"); }
        }

        public ObservableCollection<Cassadettaglio> ListaDettaglio
        {
            get { return listadettaglio; }
            set { listadettaglio = value; OnPropertyChanged("ListaDettaglio"); }
        }

        public ObservableCollection<Cassaincassi> ListaIncassi
        {
            get { return listacassaincassi; }
            set { listacassaincassi = value; OnPropertyChanged("ListaIncassi"); }
        }

        public ObservableCollection<Cassaacconti> ListaAcconti
        {
            get { return listacassaacconti; }
            set { listacassaacconti = value; OnPropertyChanged("ListaAcconti"); }
        }

        public ObservableCollection<Cassaiva> ListaIva
        {
            get { return listacassaiva; }
            set { listacassaiva = value; OnPropertyChanged("ListaIva"); }
        }

        public String Addebito
        {
            get { return addebito; }
            set { addebito = value; OnPropertyChanged("Addebito"); }
        }

        /// <summary>
        /// TotalePortate is the base of every total and of the service percentage. Its setter only
        /// notifies, so a new value reaches the totals at the next recalculation triggered
        /// elsewhere.
        /// </summary>
        public Decimal? TotalePortate
        {
            get { return totaleportate; }
            set { totaleportate = value; OnPropertyChanged("TotalePortate"); }
        }

        /// <summary>
        /// This is the sum before any discount or deposit. ScontoPercentuale does none of its work
        /// when this value is null or zero.
        /// </summary>
        public Decimal? TotaleComplessivo
        {
            get { return totalecomplessivo; }
            set { totalecomplessivo = value; OnPropertyChanged("TotaleComplessivo"); }
        }

        /// <summary>
        /// NettoAPagare is the last value in the chain and the one copied into the remaining
        /// payment.
        /// </summary>
        public Decimal? NettoAPagare
        {
            get { return nettoapagare; }
            set { nettoapagare = value; OnPropertyChanged("NettoAPagare"); }
        }

        public String DescrizioneTipoDocumento
        {
            get { return descrizionetipodocumento; }
            set { descrizionetipodocumento = value; OnPropertyChanged("DescrizioneTipoDocumento"); }
        }

        public Decimal? CopertiImportoUnitario
        {
            get { return copertiimportounitario; }
            set { copertiimportounitario = value; OnPropertyChanged("CopertiImportoUnitario"); }
        }

        public GestioneAnagrafica.Model.Anagrafica Intestatario
        {
            get { return intestatario; }
            set { intestatario = value; OnPropertyChanged("Intestatario"); }
        }

        public Clifor ClienteFornitore
        {
            get { return clientefornitore; }
            set { clientefornitore = value; OnPropertyChanged("ClienteFornitore"); }
        }

        public ObservableCollection<Partite> ListaSospesi
        {
            get { return listacassasospesi; }
            set { listacassasospesi = value; OnPropertyChanged("ListaSospesi"); }
        }

        /// <summary>
        /// Turning this switch back on does not recalculate by itself; the totals catch up only
        /// when a setter that calls CalcolaTotali runs next.
        /// </summary>
        public Boolean swCalcolaTotaliSconto { get; set; }
        public String Note1 { get; set; }
        public String Note2 { get; set; }
        public String Note3 { get; set; }
        public String Note4 { get; set; }
        public Boolean swPdf { get; set; }

        #endregion Property

        public Cassa() { swCalcolaTotaliSconto = true; }
        /// <summary>
        /// Defaults to false. In this class only ScontoPercentuale reads it, copying each charge's
        /// per-unit discount into ScontoEvidenziato when it is true.
        /// </summary>
        public Boolean swScontoEvidenziato { get; set; }
    }

}
