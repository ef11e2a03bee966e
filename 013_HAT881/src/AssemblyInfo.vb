'测试项目可访问本部分的模块与窗体控件
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("HAT881.Tests")>
