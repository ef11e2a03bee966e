'测试工程可访问本机型的模块（参数组、实时数据）
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("HAT820SI.Tests")>
