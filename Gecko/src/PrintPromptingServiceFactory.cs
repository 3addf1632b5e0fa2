/*
 * Pairs PrintPromptingService with the printing-prompt contract ID and class GUID declared as
 * attributes, passing both types to the generic one-class factory base.
 */
using System;
using System.Runtime.InteropServices;

namespace Gecko
{
	/// <summary>
	/// Factory for <see cref="PrintPromptingService"/>
	/// </summary>
	[ContractID(ContractID)]
	[Guid("65C1D9B6-1F47-4C94-A04F-146C18F6FD68")]
	[ComVisible(true)]
	public class PrintPromptingServiceFactory : GenericOneClassNsFactory<PrintPromptingServiceFactory, PrintPromptingService>
	{
		public const string ContractID = "@mozilla.org/embedcomp/printingprompt-service;1";
	}
}
