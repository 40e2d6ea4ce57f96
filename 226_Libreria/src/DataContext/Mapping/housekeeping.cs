using Libreria.Model;
using System.Reflection.Metadata;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	/// <summary>
	/// Sets the relationships of a housekeeping job to the room resource, staff, notes and booking
	/// it refers to.
	/// </summary>
	public class housekeeping : IEntityTypeConfiguration<Libreria.Model.housekeeping>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.housekeeping> modelBuilder)
		{
			// The nullability of each foreign key property decides whether EF Core treats that
			// relationship as required.
			modelBuilder.HasOne(z => z.risorse).WithMany(z => z.housekeeping).HasForeignKey(z => z.IdRisorsa);
			modelBuilder.HasOne(z => z.tecnici).WithMany(z => z.housekeeping).HasForeignKey(z => z.IdTecnico);
			// This second link to the staff table needs bridator own named inverse collection.
			// Otherwise EF Core cannot tell it apart from the IdTecnico relationship.
			modelBuilder.HasOne(z => z.tecnici_IdTecnicoDestinatario).WithMany(z => z.housekeeping_IdTecnicoDestinatario).HasForeignKey(z => z.IdTecnicoDestinatario);
			// Both this relationship and the next one point at annotazioni, so each has bridator own
			// suffixed navigation pair.
			modelBuilder.HasOne(z => z.annotazioni_IdPreparazionePrecedente).WithMany(z => z.housekeeping_IdPreparazionePrecedente).HasForeignKey(z => z.IdPreparazionePrecedente);
			modelBuilder.HasOne(z => z.annotazioni_IdMovimentazione).WithMany(z => z.housekeeping_IdMovimentazione).HasForeignKey(z => z.IdMovimentazione);
			modelBuilder.HasOne(z => z.prenotazionirisorse).WithMany(z => z.housekeeping).HasForeignKey(z => z.IdPrenotazioniRisorse);

			// The housekeepingdettaglio configuration declares this link again from the other
			// side. Both declarations must name the same navigations and key, or the model will
			// not agree with itself.
			modelBuilder.HasMany(z => z.housekeepingdettaglio).WithOne(z => z.housekeeping).HasForeignKey(z => z.IdHousekeeping);
		}
    }
}
