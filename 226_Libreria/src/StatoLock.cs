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
        ForceLocked = Locked,
        /// <summary>Free: the same as UnLocked.</summary>
        Libero = UnLocked,
        /// <summary>The same row held by another user or terminal in the same module: the same as Locked.</summary>
        StessaRigaStessoModulo = Locked,
        /// <summary>The row already open on this terminal in another module: the same as SelfLocked.</summary>
        AltroModuloAperto = SelfLocked,
        /// <summary>Locked by another terminal (the monthly calculations' check): the same as Locked.</summary>
        Bloccato = Locked,
        /// <summary>Locked by another user: the same as Locked.</summary>
        BloccatoAltroUtente = Locked

    }

}
