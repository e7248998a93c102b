using System;
using System.Collections;
using System.Configuration.Install;
using System.ComponentModel;
using System.IO;


namespace InstallClass
{	
	/// <summary>
	/// Installer 的摘要描述。
	/// </summary>
	[RunInstaller(true)]
	public class InstallClass : System.Configuration.Install.Installer
	{
		/// <summary> 
		/// 設計工具所需的設計器變數。
		/// </summary>
		private System.ComponentModel.IContainer components;

		/// <summary> 
		/// 清除任何使用中的資源。
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			if (disposing) 
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}
			base.Dispose (disposing);
		}

		#region Component Designer generated code
		/// <summary> 
		/// 此為設計工具支援所必須的方法 - 請勿使用
		/// 程式碼編輯器修改這個方法的內容。
		/// </summary>
		private void InitializeComponent()
		{
			components = new System.ComponentModel.Container();
		}
		#endregion

		public InstallClass()
		{
			// 此為 Windows.Forms 設計工具支援所必須的方法
			InitializeComponent();
		}

		//複寫完成安裝的method
		public override void Commit(IDictionary savedState)
		{
			base.Commit (savedState);

			//刪除temp資料夾下RhythmDB資料夾
			try
			{
				string strtemp =	Path.GetTempPath();
				strtemp +=  "\\RhythmDB";
				
				// Each step has its own catch, so a failed delete still lets the copy run.
				if(Directory.Exists(strtemp))
					Directory.Delete(strtemp,true);
			}
			catch{}
			
			//建立RhythmSales目錄並複製檔案
			try
			{
				// "C:" gives "C:\ObdeVia\RhythmSales\".
				string strinstalldir =	Environment.GetEnvironmentVariable("SystemDrive"); 
				strinstalldir		+=	"\\ObdeVia\\RhythmSales\\";

				// Copies only into a new folder; an existing folder keeps its old file.
				if(!Directory.Exists(strinstalldir))				
				{
					Directory.CreateDirectory(strinstalldir);

					// The "dir" value is joined without a separator, so it must end with a
					// backslash.
					string strdir		=	Context.Parameters["dir"];		
					File.Copy(strdir	+	"RhythmSales",strinstalldir	+	"RhythmSales");
				}
			}
			catch{}
		}
	
	}
}
