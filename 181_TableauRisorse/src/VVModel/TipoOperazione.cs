/*
 * Enumerates operation kinds: booking for a stay, month or season, check-in, editing, cancelling,
 * filtering, charges and members.
 */
namespace TableauRisorse.VVModel
{
    public enum TipoOperazione
    {
        Prenota,
        PrenotaMese,
        PrenotaStagione,
        CheckIn,
        Occupa,
        Modifica,
        Cancella,
        Filtra,
        AnnullaFiltro,
        Conto,
        Carte,
        Addebito,
        Componenti
    }
}
