/*
 * Exports the warehouse movements that match the current filters to an XML file, and can then
 * e-mail that file. Each movement is reloaded in full. Its header, item, account and VAT lines are
 * copied into export objects, and the internal Ids are paired with codes looked up in the cached
 * lists. For some license values, or in debug mode, each item line also gets a year-end stock
 * figure. The file is written to PercorsoFile, and if both an e-mail address and an account are
 * set, it is sent as an attachment and a memorandum is recorded.
 */
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.Comunicazioni;
using Libreria.GestioneTabelle;
using LibreriaContabilita.Model;
using LibreriaMagazzino.Model;
using MovimentiMagazzino.DataAccess;
using MovimentiMagazzino.Model;
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using System.Threading;
using System.Windows;
using System.Xml.Serialization;
using Account = MovimentiMagazzino.Model.Account;
using System.ComponentModel.Design;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        /// <summary>
        /// Every Id found on a movement must also be present in the cached lookup lists, because
        /// each lookup uses First, which throws InvalidOperationException when no element matches.
        /// </summary>
        public void ExportMovimenti()
        {
            // A zero bound means the user left the field unset. The range then widens to
            // 1..9999999999, so no document number is excluded.
            if (DalNumeroFiltro == 0)
                DalNumeroFiltro = 1;
            if (AlNumeroFiltro == 0)
                AlNumeroFiltro = 9999999999;
            // An empty destination is created so bridator Id can be passed to the query below without a
            // null check.
            if (DestinazioneCorrenteFiltro == null)
                DestinazioneCorrenteFiltro = new Clifordestinazioni();

            // The query result replaces ElencoMovimentiMagazzino itself, so the list shown through
            // that property also changes. The filter defaults assigned above stay in the filter
            // properties after the export.
            ElencoMovimentiMagazzino = provider.GetListaMovimentiMagazzino(DallaDataFiltro, AllaDataFiltro, DalNumeroFiltro, AlNumeroFiltro, MovimentoSezionale, IdDocumentoMagazzinoFiltro, TipoRichiestaFiltro, IdCliforFiltro,
                IdDepositoFiltro, TipoDocumentoFiltro, TipoEvasioneFiltro, DocumentiSospesiFiltro, IdAppaltoCommessaFiltro, IdCantiereFiltro, IdCentroCostoFiltro, DestinazioneCorrenteFiltro.Id, swSplitPayment,
                swNonFatturare, swGiaFatturato, DescrizioneRigo, false, this.ListaTipoDocumenti, false);

            // Keeps only rows with TipoRichiesta "C" and type DDT or FT whose signed-copy flag is
            // not true. Every other row is dropped before anything is exported.
            if (swDocumentiFirmati)
                ElencoMovimentiMagazzino = new ObservableCollection<ListaMovimentimagazzino>(ElencoMovimentiMagazzino.Where(z => z.swCopiaDocumentoFirmata != true && (z.TipoDocumento == "DDT" || z.TipoDocumento == "FT") && z.TipoRichiesta == "C"));

            // When nothing matches, the method returns without writing a file, showing a message
            // or sending mail.
            if (ElencoMovimentiMagazzino == null || ElencoMovimentiMagazzino.Count() == 0)
                return;

            // Holds one entry per known deposit, carrying only bridator Id, so stock is computed across
            // all deposits.
            ObservableCollection<DepositiGiacenze> giacenzedepositi = new ObservableCollection<DepositiGiacenze>();

            // The deposit list is built once and reused for every stock calculation below.
            foreach (Deposito deposito in ListaDepositi)
            {
                DepositiGiacenze dep = new DepositiGiacenze();
                dep.Id = deposito.Id;
                giacenzedepositi.Add(dep);
            }

            FileMagazzxml file = new FileMagazzxml();
            file.ListaMovimenti = new ObservableCollection<ExportMovimentimagazzino>();

            foreach (ListaMovimentimagazzino item in ElencoMovimentiMagazzino)
            {
                // The list rows lack detail lines, so each movement is reloaded in full and bridator
                // item lines are read before copying.
                Movimentimagazzino itemexport = LibreriaMagazzino.MovimentiMagazzino.GetMovimentoMagazzino(item.Id);
                LibreriaMagazzino.MovimentiMagazzino.LetturaArticoli(itemexport);
                ExportMovimentimagazzino export = new ExportMovimentimagazzino();
                export.ListaArticoli = new ObservableCollection<ExportMovimentimagazzinoarticoli>();
                export.ListaConti = new ObservableCollection<ExportMovimentimagazzinoconti>();
                export.ListaIva = new ObservableCollection<ExportMovimentimagazzinoiva>();
                export.ListaEsistenza = new ObservableCollection<Movimentimagazzinoesistenza>();

                // The code fields are filled in after the property copy, using the Ids that were
                // just copied.
                GestioneDB.CopiaProprieta(itemexport, export);
                export.DocumentiMagazzino = ListaDocumentiMagazzino.First(z => z.Id == itemexport.IdDocumentiMagazzino).Codice;
                // A null or zero Id means there is no linked record, so the matching code field
                // stays unset.
                if (!export.IdClifor.IsNullOrZero())
                    export.CodiceClifor = ListaClientiFornitori.First(z => z.Id == export.IdClifor).Codice;
                if (!export.IdDeposito.IsNullOrZero())
                    export.CodiceDeposito = ListaDepositi.First(z => z.Id == export.IdDeposito).Codice;
                if (!export.IdDepositoCollegato.IsNullOrZero())
                    export.CodiceDepositoCollegato = ListaDepositi.First(z => z.Id == export.IdDepositoCollegato).Codice;

                foreach (Movimentimagazzinoarticoli itema in itemexport.ListaMovimentiArticoli)
                {
                    ExportMovimentimagazzinoarticoli art = new ExportMovimentimagazzinoarticoli();
                    GestioneDB.CopiaProprieta(itema, art);
                    // Every item line is expected to reference a known document type, because this
                    // lookup runs without an Id check.
                    art.DocumentoMagazzino = ListaDocumentiMagazzino.First(z => z.Id == art.IdDocumentoMagazzino).Codice;
                    if (!art.IdArticolo.IsNullOrZero())
                        art.CodiceArticolo = ArticoliRicerca.First(z => z.Id == art.IdArticolo).Codice;
                    if (!art.IdUnitaMisura.IsNullOrZero())
                        art.CodiceUnitaMisura = ListaUnitaMisure.First(z => z.Id == art.IdUnitaMisura).Codice;
                    if (!art.IdDeposito.IsNullOrZero())
                        art.CodiceDeposito = ListaDepositi.First(z => z.Id == art.IdDeposito).Codice;
                    if (!art.IdSottoconto.IsNullOrZero())
                        art.CodiceSottoconto = ListaSottoconti.First(z => z.Id == art.IdSottoconto).Codice;

                    export.ListaArticoli.Add(art);
                    // Stock figures are produced only for the license values listed here or when
                    // debug mode is on. Otherwise ListaEsistenza stays empty.
                    if (InfoGlobali.LicenzaUso == "156" || InfoGlobali.LicenzaUso == "157" || 
                        InfoGlobali.LicenzaUso == "289" || InfoGlobali.LicenzaUso == "451" || InfoGlobali.ModalitaDebug)
                    {
                        if (!itema.IdArticolo.IsNullOrZero())
                        {
                            ObservableCollection<ArticoliGiacenze> listaricercaarticolo = new ObservableCollection<ArticoliGiacenze>();
                            listaricercaarticolo.Add(new ArticoliGiacenze { Id = itema.IdArticolo.Value });
                            // Both dates are 31 December of the document's year, so the figure is
                            // year-end stock, not stock on the document date. For example, a
                            // document dated 10 March 2023 is measured at 31/12/2023, for the
                            // document's sezionale.
                            ObservableCollection<GiacenzeCalcolo> giacenza = LibreriaMagazzino.Giacenze.CalcoloGiacenze(listaricercaarticolo, giacenzedepositi, itemexport.DataDocumento.Year,
                        itemexport.Sezionale, new DateTime(itemexport.DataDocumento.Year, 12, 31), new DateTime(itemexport.DataDocumento.Year, 12, 31), DGMagazzino);
                            // The line's deposit must be set and present in ListaDepositi. Here
                            // First throws if it is missing, and .Value below throws if the Id is
                            // null.
                            Deposito deposito = ListaDepositi.First(d => d.Id == itema.IdDeposito);
                            Movimentimagazzinoesistenza esistenza = new Movimentimagazzinoesistenza();
                            esistenza.Idmovimentimagazzinoarticoli = itema.Id;
                            esistenza.IdDeposito = itema.IdDeposito.Value;
                            esistenza.CodiceDeposito = deposito.Codice;
                            // The sum covers every row the calculation returns across all deposits
                            // in giacenzedepositi, so Esistenza is the article's total stock. It
                            // is labelled with the line's own deposit.
                            esistenza.Esistenza = giacenza.Sum(e => e.Esistenza);
                            export.ListaEsistenza.Add(esistenza);
                        }
                    }
                }

                // For account lines, only the sottoconto code is resolved. VAT lines below are
                // copied with no code lookup at all.
                foreach (Movimentimagazzinoconti itemc in itemexport.ListaMovimentiConti)
                {
                    ExportMovimentimagazzinoconti conto = new ExportMovimentimagazzinoconti();
                    GestioneDB.CopiaProprieta(itemc, conto);
                    if (!conto.IdSottoconto.IsNullOrZero())
                        conto.CodiceSottoconto = ListaSottoconti.First(z => z.Id == conto.IdSottoconto).Codice;
                    export.ListaConti.Add(conto);
                }

                foreach (Movimentimagazzinoiva itemi in itemexport.ListaMovimentiIva)
                {
                    ExportMovimentimagazzinoiva iva = new ExportMovimentimagazzinoiva();
                    GestioneDB.CopiaProprieta(itemi, iva);
                    export.ListaIva.Add(iva);
                }

                file.ListaMovimenti.Add(export);
            }

            // The file name is fixed, so each export overwrites the previous file. The backslash
            // is added here, so PercorsoFile is expected to have no trailing separator.
            string percorsoFileDest = PercorsoFile + @"\esportamagazzino.xml";

            // A new root object holding only the movement list is what gets serialized. The
            // XmlSerializer derives the XML element names from the FileMagazzxml type.
            FileMagazzxml objToSerialize = new FileMagazzxml();
            objToSerialize.ListaMovimenti = new ObservableCollection<ExportMovimentimagazzino>(file.ListaMovimenti);
            XmlSerializer serializer = new XmlSerializer(objToSerialize.GetType());
            StreamWriter writer = new StreamWriter(percorsoFileDest);
            serializer.Serialize(writer, objToSerialize);
            writer.Close();

            // This confirmation appears before any e-mail is attempted, so it reflects only that
            // the file was written.
            MessageBox.Show("Esportazione effettuata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

            // Both an address and a selected account are needed. The account decides the sending
            // technician and is passed to SendEmail.
            if (!string.IsNullOrEmpty(IndirizzoEmail) && !IdAccountFiltro.IsNullOrZero())
            {
                StringBuilder destinatari = new StringBuilder();
                destinatari.Append(IndirizzoEmail);

                Memorandum memo = new Memorandum();
                // The selected account must be in ListaAccount, otherwise First throws.
                memo.IdTecnico = ListaAccount.First(z => z.Id == IdAccountFiltro).IdTecnico;
                memo.ListaDestinatari.Add(new Libreria.Comunicazioni.Memorandumdestinatari { IndirizzoEmail = IndirizzoEmail });
                memo.Oggetto = AziendaCorrente.RagionprineVane.Trim();
                memo.Corpo = "Invio esportazione documenti" + Environment.NewLine;
                memo.Corpo += AziendaCorrente.RagionprineVane.Trim() + Environment.NewLine;
                memo.Allegati = percorsoFileDest;
                memo.Tipo = "E";
                memo.DataOraRegistrazione = DateTime.Now;
                // The memorandum is stored only when SendEmail returns true. The "sent" message
                // that follows is shown whatever the outcome.
                if (Libreria.Email.SendEmail(destinatari, memo.Oggetto, memo.Corpo, memo.Allegati, IdAccountFiltro.Value))
                    Libreria.Comunicazioni.Comunicazioni.AggiornaMemorandum(memo);
                Thread.Sleep(1000);
                MessageBox.Show("Invio E-mail effettuata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }
    }
}
