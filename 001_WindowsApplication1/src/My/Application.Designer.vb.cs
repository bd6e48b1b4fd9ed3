using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.ApplicationServices;

namespace WindowsApplication1.My
{
	[GeneratedCode("MyTemplate", "11.0.0.0")]
	[EditorBrowsable(EditorBrowsableState.Never)]
	internal class MyApplication: WindowsFormsApplicationBase
	{
		#region Generated Identity

		static global::System.Collections.Generic.List<global::System.WeakReference> __ENCList = new global::System.Collections.Generic.List<global::System.WeakReference>();
		[DebuggerNonUserCode()]
		static void __ENCAddToList(object value)
		{
			global::System.Collections.Generic.List<global::System.WeakReference> list = __ENCList;
			lock (list)
			{
				if (__ENCList.Count == __ENCList.Capacity)
				{
					int index = 0;
					int num = __ENCList.Count - 1;
					for (int i = 0; i <= num; i++)
					{
						global::System.WeakReference wr = __ENCList[i];
						if (wr.IsAlive)
						{
							if (i != index)
							{
								__ENCList[index] = __ENCList[i];
							}
							index = index + 1;
						}
					}
					__ENCList.RemoveRange(index, __ENCList.Count - index);
					__ENCList.Capacity = __ENCList.Count;
				}
				__ENCList.Add(new global::System.WeakReference(RuntimeHelpers.GetObjectValue(value)));
			}
		}
		#endregion
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)]
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		[DebuggerHidden()]
		[STAThread]
		internal static void Main(string[] Args)
		{
			try
			{
				System.Windows.Forms.Application.SetCompatibleTextRenderingDefault(WindowsFormsApplicationBase.UseCompatibleTextRendering);
			}
			finally
			{
			}
			global::WindowsApplication1.My.MyProject.Application.Run(Args);
		}

		[DebuggerStepThrough()]
		public MyApplication() : 
			base(AuthenticationMode.Windows)
		{
			__ENCAddToList(this);
			this.IsSingleInstance = false;
			this.EnableVisualStyles = true;
			this.SaveMySettingsOnExit = true;
			this.ShutdownStyle = ShutdownMode.AfterMainFormCloses;
		}

		[DebuggerStepThrough()]
		protected override void OnCreateMainForm()
		{
			MainForm = global::WindowsApplication1.My.MyProject.Forms.Form1;
		}
	}
}
