/*
 * Generic event argument that carries a single result value.
 */
namespace Dorvodor.Registration.Common
{
	internal class EventArgs<T> : System.EventArgs
	{
		public T result;

		public EventArgs(T result)
		{
			this.result = result;
		}
	}
}
