/*
 * Maps autorizzazionicigsr41 rows: each row belongs to one autorizzazionicig through
 * IdAutorizzazioniCig, and its weekly hours, pay and amount columns get fixed decimal precision
 * with exactly two decimals.
 */
using Libreria.Model;
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext.Mapping
{
    public class autorizzazionicigsr41 : IEntityTypeConfiguration<Libreria.Model.autorizzazionicigsr41>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.autorizzazionicigsr41> modelBuilder)
        {
            // Repeats, from the child side, the relationship declared with HasMany in the
            // autorizzazionicig mapping, so both must agree.
            modelBuilder.HasOne<Libreria.Model.autorizzazionicig>(u => u.autorizzazionicig)
            .WithMany(w => w.autorizzazionicigsr41)
            .HasForeignKey(k => k.IdAutorizzazioniCig);

            #region Decimali

            // Precision 4 with scale 2 leaves two integer digits, so each weekly hours value tops
            // out at 99.99; six such columns cover weeks one to six.
            modelBuilder.Property(x => x.OreSettimana1)
                .HasPrecision(4, 2);

            modelBuilder.Property(x => x.OreSettimana2)
                .HasPrecision(4, 2);

            modelBuilder.Property(x => x.OreSettimana3)
                .HasPrecision(4, 2);

            modelBuilder.Property(x => x.OreSettimana4)
                .HasPrecision(4, 2);

            modelBuilder.Property(x => x.OreSettimana5)
                .HasPrecision(4, 2);

            modelBuilder.Property(x => x.OreSettimana6)
                .HasPrecision(4, 2);

            // Hourly pay shares the 99.99 ceiling of the hour columns.
            modelBuilder.Property(x => x.RetribuzioneOraria)
                .HasPrecision(4, 2);

            // Precision 6 allows up to 9999.99, so a monthly figure of 1850.4 is stored as
            // 1850.40.
            modelBuilder.Property(x => x.RetribuzioneMensile)
                .HasPrecision(6, 2);

            modelBuilder.Property(x => x.ImportoANF)
                .HasPrecision(6, 2);

            modelBuilder.Property(x => x.TrattenutaPensionati)
                .HasPrecision(6, 2);


            #endregion
        }
    }
}
