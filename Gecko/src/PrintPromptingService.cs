/*
 * Answers the browser engine's print-prompt requests by showing a Windows Forms print dialog,
 * copying the chosen printer name into the engine's print settings and keeping the dialog's
 * PrintDocument for Getdoc. Getdoc therefore yields null until a dialog has been confirmed, and a
 * cancelled dialog leaves any previously kept document in place. Every other prompt and progress
 * callback throws a COMException carrying E_NOTIMPL.
 */
using System.Drawing.Printing;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace Gecko
{
	/// <summary>
	/// Get the user to select a printer.
	/// </summary>
	[ComVisible(true)]
	public class PrintPromptingService : nsIPrintingPromptService,
		nsIWebProgressListener
	{
		/// <summary>
		/// HRESULT handed back to COM callers by each callback this class does not handle.
		/// </summary>
		private const int E_NOTIMPL = unchecked((int)0x80004001);

		private PrintDocument pd;
		/// <summary>
		/// Shows the print dialog.
		/// </summary>
		public void ShowPrintDialog(nsIDOMWindow parent, nsIWebBrowserPrint webBrowserPrint, nsIPrintSettings printSettings)
		{
			using (PrintDialog dialog = new PrintDialog())
			{
				dialog.UseEXDialog = true;
				// The document carries the chosen printer settings for Getdoc.
				dialog.Document = new PrintDocument();

				// Any result other than OK, including closing the dialog, is reported to the
				// caller as an aborted operation, and neither printSettings nor pd is changed.
				if (dialog.ShowDialog() != DialogResult.OK)
				{
					throw new System.Runtime.InteropServices.COMException("Operation aborted", unchecked((int)0x80004004));
				}
				// Only the printer name is copied into the engine's settings; other choices made
				// in the dialog stay on the PrintDocument.
				printSettings.SetPrinterNameAttribute(dialog.PrinterSettings.PrinterName);
				// The using block disposes only the dialog, and this document stays referenced so
				// Getdoc can return it afterwards.
				pd = dialog.Document;
			}
		}
		public PrintDocument Getdoc()
		{
			return pd;
		}

		public void ShowProgress(nsIDOMWindow parent,
			nsIWebBrowserPrint webBrowserPrint,
			nsIPrintSettings printSettings,
			nsIObserver openDialogObserver,
			bool isForPrinting,
			ref nsIWebProgressListener webProgressListener,
			ref nsIPrintProgressParams printProgressParams,
			ref bool notifyOnOpen)
		{
			throw new COMException("Not implemented", E_NOTIMPL);
		}

		public void ShowPageSetup(nsIDOMWindow parent, nsIPrintSettings printSettings, nsIObserver aObs)
		{
			throw new COMException("Not implemented", E_NOTIMPL);
		}

		public void OnStateChange(nsIWebProgress aWebProgress,
			nsIRequest aRequest,
			uint aStateFlags,
			int aStatus)
		{
			throw new COMException("Not implemented", E_NOTIMPL);
		}

		public void OnProgressChange(nsIWebProgress aWebProgress,
			nsIRequest aRequest,
			int aCurSelfProgress,
			int aMaxSelfProgress,
			int aCurTotalProgress,
			int aMaxTotalProgress)
		{
			throw new COMException("Not implemented", E_NOTIMPL);
		}

		public void OnLocationChange(nsIWebProgress aWebProgress,
			nsIRequest aRequest,
			nsIURI aLocation,
			uint aFlags)
		{
			throw new COMException("Not implemented", E_NOTIMPL);
		}

		public void OnStatusChange(nsIWebProgress aWebProgress,
			nsIRequest aRequest,
			int aStatus,
			string aMessage)
		{
			throw new COMException("Not implemented", E_NOTIMPL);
		}

		public void OnSecurityChange(nsIWebProgress aWebProgress,
			nsIRequest aRequest,
			uint aState)
		{
			throw new COMException("Not implemented", E_NOTIMPL);
		}

		public void ShowPrinterProperties(nsIDOMWindow parent,
			string printerName,
			nsIPrintSettings printSettings)
		{
			throw new COMException("Not implemented", E_NOTIMPL);
		}
	}
}
