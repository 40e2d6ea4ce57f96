/*
 * Loads, saves and deletes saved query records through a database context, copying properties
 * between the bindable Formule model and the stored formule entity. Loading filters records by
 * type and license. Saving serializes a Query to XML and stores it Base64-encoded under type
 * "SQL". Saving and deleting also send the change to a SOAP service when a connection check
 * passes. Each method opens and disposes its own context, so calls share no state.
 */
using GestioneQuery.Model;
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Text;
using System.Xml.Serialization;

namespace GestioneQuery.DataAccess
{
    public class GestioneQueryProvider
    {
        #region METODI INTERNI

        internal ObservableCollection<Formule> CaricaFormule(int licenzauso, string tipo)
        {


            ObservableCollection<Formule> listaFormule = new ObservableCollection<Formule>();
            listaFormule.Clear();
            using (var db = new Libreria.DataContext.LibreriaSystemContext())
            {
                // Records with a null license are returned along with those matching licenzauso,
                // so shared entries appear for every license.
                foreach (var formula in db.formule.Where(x=>x.Tipo== tipo && (x.LicenzaUso==null || x.LicenzaUso == licenzauso)))
                {

                    Formule l = new Formule();
                    GestioneDB.CopiaProprieta(formula, l);

                    listaFormule.Add(l);
                }
            }
            // The result is a new collection sorted by Nome, so names loaded as "B", "A" come back
            // as "A", "B".
            return new ObservableCollection<Formule>(listaFormule.OrderBy(o => o.Nome));
        }


        internal void AggiornaQuery(Formule documento,Query queryCorrente)
        {
            using (var db = new Libreria.DataContext.LibreriaSystemContext())
            {
                XmlSerializer xml = new XmlSerializer(typeof(Query));
                MemoryStream memoryStream = new MemoryStream();
                xml.Serialize(memoryStream, queryCorrente);
                memoryStream.Position = 0;
                StreamReader reader = new StreamReader(memoryStream);
                string file = reader.ReadToEnd();
                reader.Close();
                // The XML text becomes ASCII bytes and then Base64, which is the form FileAllegato
                // holds.
                string content = Convert.ToBase64String(ASCIIEncoding.ASCII.GetBytes(file));

                Libreria.Model.formule record = new Libreria.Model.formule();
                // Id 0 marks a new record; otherwise the existing row is loaded and updated in
                // place, and First throws if no row has that Id.
                if (documento.Id != 0) record = db.formule.First(x => x.Id == documento.Id);
           
                record.Tipo = "SQL";
                record.LicenzaUso = documento.LicenzaUso;
                record.Nome = documento.Nome;
                record.FileAllegato = content;
                record.Data = DateTime.Now;
                // Only a null or 9999 license writes to the local database; any other value skips
                // the save, but the record is still sent to the service below.
                if (documento.LicenzaUso==null ||  documento.LicenzaUso ==9999)  {
                    if (documento.Id == 0) db.formule.Add(record);
                    db.SaveChanges();
                }
                if (Libreria.Varie.VerificaConnessione())
                {
                    LibreriaWS.WSAttivazioni.WSAttivazioniSoapClient wSAttivazioni = LibreriaWS.EndPoints.CreaIstanzaWSAttivazioni();
                    LibreriaWS.WSAttivazioni.DatiFormule datiFormule = new LibreriaWS.WSAttivazioni.DatiFormule();
                    GestioneDB.CopiaProprieta(record, datiFormule);
                    wSAttivazioni.PutDatiFormule(datiFormule);
                }

            }
        }

        internal void CancellaFormula(Formule formula)
        {
            using (var db = new Libreria.DataContext.LibreriaSystemContext())
            {
                // A formula with Id 0 was never stored, so nothing is removed locally or remotely.
                if (formula.Id != 0)
                {
                    var record = db.formule.First(x => x.Id == formula.Id);
                    db.formule.Remove(record);
                    db.SaveChanges();
                    if (Libreria.Varie.VerificaConnessione())
                    {
                        LibreriaWS.WSAttivazioni.WSAttivazioniSoapClient wSAttivazioni = LibreriaWS.EndPoints.CreaIstanzaWSAttivazioni();
                        // The service identifies the formula by type, name and license rather than
                        // by Id.
                        wSAttivazioni.CancellaDatiFormule(formula.Tipo, formula.Nome, formula.LicenzaUso);
                    }
                }
            }
        }
        #endregion
    }
}
