using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class comunicazioni: IEntityTypeConfiguration<Libreria.Model.comunicazioni>
    {
        /// <summary>
        /// Maps a notice with bridator author technician through IdTecnici and bridator read records through
        /// IdComunicazione.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.comunicazioni> modelBuilder)
        {
            modelBuilder.HasOne(z => z.tecnici).WithMany(z => z.comunicazioni).HasForeignKey(z => z.IdTecnici);
            // The same link is also set up from the read-record side; both sides must use
            // IdComunicazione, or EF Core builds two separate relationships.
            modelBuilder.HasMany(z => z.comunicazioniletture).WithOne(z => z.comunicazioni).HasForeignKey(z => z.IdComunicazione);
        }
    }
}
