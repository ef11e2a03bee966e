' 测试项目可访问本部分的模块与窗口控件
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("HAT828.Tests")>
