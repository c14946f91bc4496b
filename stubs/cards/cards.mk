# Builds the card stand-in libraries into build/ (run by build.sh: make -C stubs/cards -f cards.mk).
CFLAGS = -shared -fPIC -O2 -Wall -pthread
B = build
LIBS = $(B)/libM114G_V1_x64.so $(B)/libPCI_M114GLC_X64.so $(B)/libPCI_M314.so $(B)/libkernel32.so

all: $(LIBS)
$(B)/libM114G_V1_x64.so: sim.c m114g.c mnet.c sim.h
$(B)/libPCI_M114GLC_X64.so: sim.c m114gl.c sim.h
$(B)/libPCI_M314.so: sim.c m314.c sim.h
$(B)/libkernel32.so: sim.c kernel32.c sim.h
$(LIBS):
	@mkdir -p $(B); $(CC) $(CFLAGS) -o $@ $(filter %.c,$^) -lm
clean:
	rm -rf $(B)
.PHONY: all clean
