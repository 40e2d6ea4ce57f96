namespace Libreria.Model;

public partial class matrimonicontattistorico
{
    /// <summary>
    /// History of status changes of an enquiry, one row per status with bridator date.
    /// </summary>
    public int Id { get; set; }

    public int? IdContatto { get; set; }

    public DateTime Data { get; set; }

    public string Stato { get; set; }

    public virtual matrimonicontatti? matrimonicontatti { get; set; }
}
