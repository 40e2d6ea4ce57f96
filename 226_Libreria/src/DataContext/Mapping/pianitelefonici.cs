/*
 * Declares Id as the primary key and the one-to-many link to pianitelefonicicosti through
 * IdPianiTelefonici.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Configures a phone plan as the principal of bridator cost rows.
    /// </summary>
    public class pianitelefonici :
        IEntityTypeConfiguration<Libreria.Model.pianitelefonici>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.pianitelefonici> modelBuilder)
        {
            // Only this configuration among these sets its key explicitly; the others rely on EF
            // Core's key conventions.
            modelBuilder.HasKey(z => z.Id);
            
            // Mirrors the HasOne side declared in pianitelefonicicosti, and both sides must keep
            // the same key.
            modelBuilder
                .HasMany( z => z.pianitelefonicicosti)
                .WithOne( z => z.pianitelefonici)
                .HasForeignKey( z => z.IdPianiTelefonici);
                    
        }
    }
}
