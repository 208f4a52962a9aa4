export LD_LIBRARY_PATH = $(CURDIR)/stubs
test: stubs/LQUGPlus_s.dll
	dotnet run --project tests
run: stubs/LQUGPlus_s.dll
	dotnet run --project example $(ARGS)
stubs/LQUGPlus_s.dll: stubs/LQUGPlus_s.c stubs/ordinals.ld
	cc -shared -fPIC -o $@ $^
