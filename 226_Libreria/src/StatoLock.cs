namespace Libreria {
    using System.ComponentModel.DataAnnotations.Schema;

    /// <summary>
    /// Values are implicit 0, 1, 2; reordering members changes them.
    /// </summary>
    public enum StatoLock : int
    {
        UnLocked,
        Locked,
        SelfLocked,
        /// <summary>Locked by another user or terminal: the same as Locked.</summary>
        LockedByOtherUser = Locked,
        /// <summary>Locked by another terminal, whose lock SbloccaLock can force off: the same as Locked.</summary>
        ForceLocked = Locked

    }

}
