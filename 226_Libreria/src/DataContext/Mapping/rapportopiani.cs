/*
 * Configures rapportopiani as a dependent of a resource and of a resource booking, and links it
 * three times to annotazioni.
 */
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext.Mapping
{
    public class rapportopiani :IEntityTypeConfiguration<Libreria.Model.rapportopiani>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.rapportopiani> modelBuilder)
		{

			modelBuilder.HasOne(z=>z.risorse).WithMany(z=>z.rapportopiani).HasForeignKey(z=>z.IdRisorsa);


		// The three annotazioni links each use their own suffixed inverse collection on
		// annotazioni, so EF Core keeps IdPreparazioneCamera, IdPreparazionePrecedente and
		// IdPreparazioneMovimentazione as separate relationships instead of one.
		modelBuilder.HasOne(z=>z.annotazioni_IdPreparazioneCamera).WithMany(z=>z.rapportopiani_IdPreparazioneCamera).HasForeignKey(z=>z.IdPreparazioneCamera);


		modelBuilder.HasOne(z=>z.prenotazionirisorse).WithMany(z=>z.rapportopiani).HasForeignKey(z=>z.IdPrenotazioneRisorse);


		modelBuilder.HasOne(z=>z.annotazioni_IdPreparazionePrecedente).WithMany(z=>z.rapportopiani_IdPreparazionePrecedente).HasForeignKey(z=>z.IdPreparazionePrecedente);


		modelBuilder.HasOne(z=>z.annotazioni_IdPreparazioneMovimentazione).WithMany(z=>z.rapportopiani_IdPreparazioneMovimentazione).HasForeignKey(z=>z.IdPreparazioneMovimentazione);


		}
	}
}
