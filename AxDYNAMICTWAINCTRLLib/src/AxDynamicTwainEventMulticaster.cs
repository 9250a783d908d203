/*
 * Receives the COM event callbacks of _IDynamicTwainEvents and forwards each one to the owning
 * AxDynamicTwain's matching Raise method, passing that parent as sender and an empty EventArgs.
 */
using DYNAMICTWAINCTRLLib;
using System;
using System.Runtime.InteropServices;

namespace AxDYNAMICTWAINCTRLLib
{
	/// <summary>
	/// With ClassInterfaceType.None, COM sees only the implemented event interface, not a generated
	/// class interface.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public class AxDynamicTwainEventMulticaster : _IDynamicTwainEvents
	{
		private AxDynamicTwain parent;

		/// <summary>
		/// The parent must be non-null, since every callback dereferences it.
		/// </summary>
		public AxDynamicTwainEventMulticaster(AxDynamicTwain parent)
		{
			this.parent = parent;
		}

		public virtual void OnPostTransfer()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnPostTransfer(parent, e);
		}

		public virtual void OnPreTransfer()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnPreTransfer(parent, e);
		}

		public virtual void OnPreAllTransfers()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnPreAllTransfers(parent, e);
		}

		public virtual void OnPostAllTransfers()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnPostAllTransfers(parent, e);
		}

		public virtual void OnTransferError()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnTransferError(parent, e);
		}

		public virtual void OnTransferCancelled()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnTransferCancelled(parent, e);
		}
	}
}
