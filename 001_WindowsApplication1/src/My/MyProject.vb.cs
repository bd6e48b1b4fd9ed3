using System;
using System.CodeDom.Compiler;
using System.Collections.Generic;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Diagnostics;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Xml.Linq;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace WindowsApplication1.My
{
	[StandardModule]
	[HideModuleName]
	[GeneratedCode("MyTemplate", "11.0.0.0")]
	internal sealed class MyProject
	{
		/// <summary>Provides access to key areas of the machine hardware, as well as common system dialogs.</summary>
		[HelpKeyword("My.Computer")]
		internal static global::WindowsApplication1.My.MyComputer Computer
		{
			[DebuggerHidden()]
			get
			{
				return m_ComputerObjectProvider.GetInstance;
			}
		}

		private static readonly ThreadSafeObjectProvider<MyComputer> m_ComputerObjectProvider = new ThreadSafeObjectProvider<MyComputer>();

		/// <summary>Provides access to the Application Context for the current application.</summary>
		[HelpKeyword("My.Application")]
		internal static global::WindowsApplication1.My.MyApplication Application
		{
			[DebuggerHidden()]
			get
			{
				return m_AppObjectProvider.GetInstance;
			}
		}

		private static readonly ThreadSafeObjectProvider<MyApplication> m_AppObjectProvider = new ThreadSafeObjectProvider<MyApplication>();

		/// <summary>Provides access to information about the current user, including the user name and Windows principal.</summary>
		[HelpKeyword("My.User")]
		internal static global::Microsoft.VisualBasic.ApplicationServices.User User
		{
			[DebuggerHidden()]
			get
			{
				return m_UserObjectProvider.GetInstance;
			}
		}

		private static readonly ThreadSafeObjectProvider<global::Microsoft.VisualBasic.ApplicationServices.User> m_UserObjectProvider = new ThreadSafeObjectProvider<global::Microsoft.VisualBasic.ApplicationServices.User>();

		/// <summary>Provides strongly-typed access to all Windows Forms declared in the current project.</summary>
		[HelpKeyword("My.Forms")]
		internal static MyForms Forms
		{
			[DebuggerHidden()]
			get
			{
				return m_MyFormsObjectProvider.GetInstance;
			}
		}

		/// <summary>The back field of the property.</summary>
		static ThreadSafeObjectProvider<MyForms> m_MyFormsObjectProvider = new ThreadSafeObjectProvider<MyForms>();

		/// <summary>Provides instances of Web service wrappers that are used to consume ASP.NET Web services</summary>
		[HelpKeyword("My.WebServices")]
		internal static MyWebServices WebServices
		{
			[DebuggerHidden()]
			get
			{
				return m_MyWebServicesObjectProvider.GetInstance;
			}
		}

		/// <summary>The back field of the property.</summary>
		private static readonly ThreadSafeObjectProvider<MyWebServices> m_MyWebServicesObjectProvider = new ThreadSafeObjectProvider<MyWebServices>();
		/// <devdoc>
		///     Represents a thread safe object provider.
		/// </devdoc>
		[ComVisible(false)]
		[EditorBrowsable(EditorBrowsableState.Never)]
		internal sealed class ThreadSafeObjectProvider<T>
			where T: new()
		{
			[ThreadStatic]
			private static T m_ThreadStaticValue;
			/// <devdoc>
			///     Returns an instance of the type T based on the thread
			/// </devdoc>
			internal T GetInstance
			{
				[DebuggerHidden()]
				get
				{
					if (m_ThreadStaticValue == null)
					{
						m_ThreadStaticValue = new T();
					}
					return m_ThreadStaticValue;
				}
			}

			[EditorBrowsable(EditorBrowsableState.Never)]
			[DebuggerHidden()]
			public ThreadSafeObjectProvider()
			{
			}
		}

		/// <summary>VB6-Style wrappers to create instances of all Windows Forms declared in the current project</summary>
		[EditorBrowsable(EditorBrowsableState.Never)]
		[MyGroupCollection("System.Windows.Forms.Form", "Create__Instance__", "Dispose__Instance__", "My.MyProject.Forms")]
		internal sealed class MyForms
		{
			public global::WindowsApplication1.Form1 m_Form1;

			[ThreadStatic()]
			static global::System.Collections.Hashtable m_FormBeingCreated;

			public global::WindowsApplication1.Form1 Form1
			{
				[DebuggerNonUserCode()]
				get
				{
					this.m_Form1 = Create__Instance__(this.m_Form1);
					return this.m_Form1;
				}
				[DebuggerNonUserCode()]
				set
				{
					if (ReferenceEquals(value, this.m_Form1))
					{
					}
					else if (value != null)
					{
						throw new ArgumentException("Property can only be set to Nothing");
					}
					else
						this.Dispose__Instance__(ref this.m_Form1);
				}
			}

			[DebuggerHidden()]
			static T Create__Instance__<T>(T Instance)
				where T: global::System.Windows.Forms.Form, new()
			{
				bool SetProjectError(Exception exception)
				{
					ProjectData.SetProjectError(exception);
					return true;
				}
				if ((Instance == null) || Instance.IsDisposed)
				{
					if (m_FormBeingCreated != null)
					{
						if (m_FormBeingCreated.ContainsKey(typeof(T)))
						{
							throw new InvalidOperationException(Utils.GetResourceString("WinForms_RecursiveFormCreate"));
						}
					}
					else
						m_FormBeingCreated = new global::System.Collections.Hashtable();
					m_FormBeingCreated.Add(typeof(T), null);
					try
					{
						return new T();
					}
					catch (global::System.Reflection.TargetInvocationException targetInvocationException) when (SetProjectError(targetInvocationException) && (targetInvocationException.InnerException != null))
					{
						throw new InvalidOperationException(Utils.GetResourceString("WinForms_SeeInnerException", targetInvocationException.InnerException.Message), targetInvocationException.InnerException);
					}
					finally
					{
						m_FormBeingCreated.Remove(typeof(T));
					}
				}
				return Instance;
			}

			[DebuggerHidden()]
			void Dispose__Instance__<T> (ref T instance)
				where T: global::System.Windows.Forms.Form

			{
				instance.Dispose();
				instance = null;
			}

			[DebuggerHidden()]
			[EditorBrowsable(EditorBrowsableState.Never)]
			public MyForms()
			{
			}

			[EditorBrowsable(EditorBrowsableState.Never)]
			public override bool Equals(object o)
			{
				return base.Equals(RuntimeHelpers.GetObjectValue(o));
			}

			[EditorBrowsable(EditorBrowsableState.Never)]
			public override int GetHashCode()
			{
				return base.GetHashCode();
			}

			[EditorBrowsable(EditorBrowsableState.Never)]
			internal new Type GetType()
			{
				return typeof(MyForms);
			}

			[EditorBrowsable(EditorBrowsableState.Never)]
			public override string ToString()
			{
				return base.ToString();
			}
		}

		/// <summary>VB6-Style wrappers to create instances of classes that help support ASP.NET WebService implementations</summary>
		[MyGroupCollection("System.Web.Services.Protocols.SoapHttpClientProtocol", "Create__Instance__", "Dispose__Instance__", "")]
		[EditorBrowsable(EditorBrowsableState.Never)]
		internal sealed class MyWebServices
		{
			[EditorBrowsable(EditorBrowsableState.Never)]
			[DebuggerHidden()]
			public override bool Equals(object o)
			{
				return base.Equals(RuntimeHelpers.GetObjectValue(o));
			}

			[EditorBrowsable(EditorBrowsableState.Never)]
			[DebuggerHidden()]
			public override int GetHashCode()
			{
				return base.GetHashCode();
			}

			[EditorBrowsable(EditorBrowsableState.Never)]
			[DebuggerHidden()]
			internal new Type GetType()
			{
				return typeof(MyWebServices);
			}

			[EditorBrowsable(EditorBrowsableState.Never)]
			[DebuggerHidden()]
			public override string ToString()
			{
				return base.ToString();
			}

			[DebuggerHidden()]
			static T Create__Instance__<T>(T instance)
				where T: new()
			{
				if (instance == null)
				{
					return new T();
				}
				else
					return instance;
			}

			[DebuggerHidden()]
			void Dispose__Instance__<T> (ref T instance)
			{
				instance = default(T);
			}

			[DebuggerHidden()]
			[EditorBrowsable(EditorBrowsableState.Never)]
			public MyWebServices()
			{
			}
		}
	}

	/// <summary>Provides access to key areas of the machine hardware, as well as common system dialogs.</summary>
	[GeneratedCode("MyTemplate", "11.0.0.0")]
	[EditorBrowsable(EditorBrowsableState.Never)]
	internal class MyComputer: Microsoft.VisualBasic.Devices.Computer
	{
		[DebuggerHidden()]
		[EditorBrowsable(EditorBrowsableState.Never)]
		public MyComputer()
		{
		}
	}
}
