/*
 * Declares, from the channel side, every one-to-many link in which another entity stores a canali
 * key. Several entities hold more than one such key, so each key gets its own collection on canali
 * and its own reference on the child. This is what lets both a channel and a market column point
 * at canali without being merged into one relationship.
 */
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext.Mapping
{
    public class canali : IEntityTypeConfiguration<Libreria.Model.canali>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.canali> modelBuilder)
        {
            #region Modello

            #endregion;

            #region Navigation Property
            // clifor reaches canali twice, through htlCanale here and through htlMercato on the
            // next line, each with a separate navigation pair.
            modelBuilder.HasMany(z => z.clifor).WithOne(z => z.canali).HasForeignKey(z => z.htlCanale);
            modelBuilder.HasMany(z => z.clifor_htlMercato).WithOne(z => z.canali_htlMercato).HasForeignKey(z => z.htlMercato);
            modelBuilder.HasMany(z => z.prenotazioni).WithOne(z => z.canali).HasForeignKey(z => z.IdCanale);
            // prenotazioni likewise has two channel keys, IdCanale and IdMercato, kept apart by
            // the _IdMercato navigation names.
            modelBuilder.HasMany(z => z.prenotazioni_IdMercato).WithOne(z => z.canali_IdMercato).HasForeignKey(z => z.IdMercato);
            // obvitix holds five distinct channel keys; every one needs a separate navigation pair
            // so EF Core does not merge them into one relationship.
            modelBuilder.HasMany(z => z.obvitix_IdCanalePassanti).WithOne(z => z.canali_IdCanalePassanti).HasForeignKey(z => z.IdCanalePassanti);
            modelBuilder.HasMany(z => z.obvitix_IdCanaleEventi).WithOne(z => z.canali_IdCanaleEventi).HasForeignKey(z => z.IdCanaleEventi);
            modelBuilder.HasMany(z => z.obvitix_IdCanalePortali).WithOne(z => z.canali_IdCanalePortali).HasForeignKey(z => z.IdCanalePortali);
            modelBuilder.HasMany(z => z.obvitix_IdCanaleBookingEngine).WithOne(z => z.canali_IdCanaleBookingEngine).HasForeignKey(z => z.IdCanaleBookingEngine);
            modelBuilder.HasMany(z => z.obvitix_IdCanale).WithOne(z => z.canali_IdCanale).HasForeignKey(z => z.IdCanale);
            // On gestionepuntiaddebito the key is named IdCanali, so it is given explicitly.
            modelBuilder.HasMany(z => z.gestionepuntiaddebito).WithOne(z => z.canali).HasForeignKey(z => z.IdCanali);
            // Mirrors the IdCanale link declared in the budgethotel mapping; changing one side
            // means changing the other.
            modelBuilder.HasMany(z => z.budgethotel).WithOne(z => z.canali).HasForeignKey(z => z.IdCanale);
            modelBuilder.HasMany(z => z.matrimonicontatti).WithOne(z => z.canali).HasForeignKey(z => z.IdCanale);
            modelBuilder.HasMany(z => z.matrimonieventi).WithOne(z => z.canali).HasForeignKey(z => z.IdCanale);
            #endregion;

            #region Proprietà di Database



            #endregion;






        }
    }

}
