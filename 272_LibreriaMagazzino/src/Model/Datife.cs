/*
 * Keeps the electronic invoice extras as plain auto-properties, except the attachment pair, whose
 * setters raise change notification. Writing Allegati is the only path shown that fills
 * ListaAllegati: the pipe-separated text is split, and each piece becomes one Datifeallegati
 * entry.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace LibreriaMagazzino.Model
{
    /// <summary>
    /// Extra data for an electronic invoice: administrative reference, stamp duty, main invoice and
    /// linked documents, attachments. Setting Allegati also rebuilds ListaAllegati.
    /// </summary>
    [Serializable]
    public class Datife : ZENRELORModel
    {
        public int Id { get; set; }
        public string? RiferimentoAmministrativo { get; set; }
        public decimal? ImportoBollo { get; set; }
        public bool? swArt73 { get; set; }
        public int? RiferimentoSal { get; set; }
        public DateTime? DataFatturaPrincipale { get; set; }
        public string? NumeroFatturaPrincipale { get; set; }
        public string? DescrizioneDocumento { get; set; }
        public ObservableCollection<Datifedocumenti>? ListaDocumenti { get; set; }
        public string? CodiceAutoFattura { get; set; }

        private string? allegati;
        private ObservableCollection<Datifeallegati>? listaallegati;

        public string? Allegati
        {
            get => allegati;
            set
            {
                allegati = value;

                // Se valorizzato, popola la Lista degli Allegati
                if (value != null)
                {
                    string[] v = value.Split('|');
                    ListaAllegati = new ObservableCollection<Datifeallegati>();

                    for (int i = 0; i < v.Length; i++)
                        ListaAllegati.Add(new Datifeallegati { Allegato = v[i] });
                }
                OnPropertyChanged(nameof(Allegati));
            }
        }

        public ObservableCollection<Datifeallegati>? ListaAllegati
        {
            get => listaallegati;
            set
            {
                listaallegati = value;
                OnPropertyChanged(nameof(ListaAllegati));
            }
        }
    }
}
